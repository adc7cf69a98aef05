-- Platinum database schema (T-SQL). Tables, views and stored procedures named by the program's
-- plain SQL, stored-procedure calls and typed datasets, with the columns and parameters their
-- callers use. A new database is made from this file. Result columns of procedures read by
-- position are in the order the callers read them.

-- ============================================================ start-up
CREATE TABLE tblControlInfo (
    VersionID nvarchar(50) NULL
)
GO
INSERT INTO tblControlInfo (VersionID) VALUES ('1.0.0.0')
GO
CREATE TABLE tasksLicenseRequests (
    LicenseRequestID nvarchar(max) NULL,
    LicenseType nvarchar(50) NULL,
    LicenseSelected bit NOT NULL DEFAULT 0
)
GO
-- One row of program options (UID 'platinum'), read by usp_CheckProgramOptions.
CREATE TABLE tblProgramOptions (
    UID nvarchar(50) NOT NULL PRIMARY KEY,
    BusinessType nvarchar(50) NOT NULL DEFAULT '',
    PasswordExpires bit NOT NULL DEFAULT 0,
    PasswordExpireDays smallint NOT NULL DEFAULT 0,
    GridStartTime datetime NOT NULL,
    GridEndTime datetime NOT NULL,
    WorkStartTime datetime NOT NULL,
    WorkEndTime datetime NOT NULL,
    AppointmentGridInterval smallint NOT NULL DEFAULT 15,
    Weekdays nvarchar(20) NOT NULL DEFAULT '0111110',
    UsersMustLogin bit NOT NULL DEFAULT 0,
    AutoGeneratePatientNumbers bit NOT NULL DEFAULT 0,
    PatientNumberStyle smallint NOT NULL DEFAULT 0,
    AutoLogOutUsers bit NOT NULL DEFAULT 0,
    LogOutMinutes smallint NOT NULL DEFAULT 0,
    EnableUserDefinedFields bit NOT NULL DEFAULT 0,
    EnforcePatientTypeDurations bit NOT NULL DEFAULT 0,
    CustomColor0 int NOT NULL DEFAULT 16777215, CustomColor1 int NOT NULL DEFAULT 16777215,
    CustomColor2 int NOT NULL DEFAULT 16777215, CustomColor3 int NOT NULL DEFAULT 16777215,
    CustomColor4 int NOT NULL DEFAULT 16777215, CustomColor5 int NOT NULL DEFAULT 16777215,
    CustomColor6 int NOT NULL DEFAULT 16777215, CustomColor7 int NOT NULL DEFAULT 16777215,
    CustomColor8 int NOT NULL DEFAULT 16777215, CustomColor9 int NOT NULL DEFAULT 16777215,
    CustomColor10 int NOT NULL DEFAULT 16777215, CustomColor11 int NOT NULL DEFAULT 16777215,
    CustomColor12 int NOT NULL DEFAULT 16777215, CustomColor13 int NOT NULL DEFAULT 16777215,
    CustomColor14 int NOT NULL DEFAULT 16777215, CustomColor15 int NOT NULL DEFAULT 16777215,
    AppointmentRestriction smallint NOT NULL DEFAULT 0,
    AllowDragging bit NOT NULL DEFAULT 1,
    AllowDraggingResources bit NOT NULL DEFAULT 1,
    AllowResizing bit NOT NULL DEFAULT 1,
    SpellCheckerMode bit NOT NULL DEFAULT 0,
    NotesPath nvarchar(255) NULL,
    DisplayAddrOnAppt bit NOT NULL DEFAULT 0,
    DisplayPhOnAppt bit NOT NULL DEFAULT 0,
    DisplayApptTypeOnAppt bit NOT NULL DEFAULT 0,
    AlertsCancelled bit NOT NULL DEFAULT 0,
    AlertCancelledNum smallint NOT NULL DEFAULT 0,
    AlertsNoShow bit NOT NULL DEFAULT 0,
    AlertsNoShowNum smallint NOT NULL DEFAULT 0,
    ImagesPath nvarchar(255) NULL,
    ScannerDefault nvarchar(255) NULL,
    ScannerShowTwain bit NOT NULL DEFAULT 0,
    ScannerClearImageBuffer bit NOT NULL DEFAULT 0,
    ScannerEnableFeeder bit NOT NULL DEFAULT 0,
    ScannerEnableDuplex bit NOT NULL DEFAULT 0,
    ScannerDPI nvarchar(10) NULL,
    ScannerPixelType nvarchar(20) NULL,
    ScannerOutputType nvarchar(20) NULL,
    ScannerTIFCompression nvarchar(20) NULL,
    ScannerAnnotation nvarchar(255) NULL,
    ScannerAnnotationAdd bit NOT NULL DEFAULT 0,
    ScannerAnnotationAlign int NOT NULL DEFAULT 0,
    UserFriendlyName nvarchar(100) NULL,
    DatabaseInterfaceOnly bit NOT NULL DEFAULT 0,
    LunchSchedule bit NOT NULL DEFAULT 0,
    LunchStartTime datetime NULL,
    LunchEndTime datetime NULL,
    EnableLocalRecodeWarnings bit NOT NULL DEFAULT 0,
    ImageCategories nvarchar(max) NULL,
    BackupFolder nvarchar(255) NULL,
    BackupComputer nvarchar(50) NULL
)
GO
INSERT INTO tblProgramOptions (UID, GridStartTime, GridEndTime, WorkStartTime, WorkEndTime)
VALUES ('platinum', '1900-01-01 07:00:00', '1900-01-01 19:00:00', '1900-01-01 08:00:00', '1900-01-01 17:00:00')
GO
-- Column positions 0-76 as clsProgramOptions.GetProgramOptions reads them; positions it skips are NULL.
CREATE PROCEDURE usp_CheckProgramOptions AS
SELECT UID, BusinessType, PasswordExpires, PasswordExpireDays, GridStartTime, GridEndTime, WorkStartTime, WorkEndTime,
    AppointmentGridInterval, Weekdays, UsersMustLogin, AutoGeneratePatientNumbers, NULL, PatientNumberStyle,
    AutoLogOutUsers, LogOutMinutes, EnableUserDefinedFields, EnforcePatientTypeDurations,
    CustomColor0, CustomColor1, CustomColor2, CustomColor3, CustomColor4, CustomColor5, CustomColor6, CustomColor7,
    CustomColor8, CustomColor9, CustomColor10, CustomColor11, CustomColor12, CustomColor13, CustomColor14, CustomColor15,
    AppointmentRestriction, AllowDragging, AllowDraggingResources, AllowResizing, NULL, SpellCheckerMode, NotesPath, NULL,
    DisplayAddrOnAppt, DisplayPhOnAppt, DisplayApptTypeOnAppt, AlertsCancelled, AlertCancelledNum, AlertsNoShow,
    AlertsNoShowNum, NULL, ImagesPath, NULL, ScannerDefault, ScannerShowTwain, ScannerClearImageBuffer,
    ScannerEnableFeeder, ScannerEnableDuplex, ScannerDPI, ScannerPixelType, ScannerOutputType, ScannerTIFCompression,
    (SELECT MAX(ScannerAnnotation) FROM ProgramOptions), ScannerAnnotationAdd, ScannerAnnotationAlign, NULL, NULL, NULL, UserFriendlyName,
    DatabaseInterfaceOnly, NULL, LunchSchedule, LunchStartTime, LunchEndTime, BackupFolder, NULL, EnableLocalRecodeWarnings,
    BackupComputer
FROM tblProgramOptions WHERE UID = 'platinum';
GO
CREATE TABLE maProgramOptions (
    SystemName nvarchar(255) NULL, SearchPath nvarchar(255) NULL, MobileAlert nvarchar(255) NULL,
    UserID nvarchar(50) NULL, DBID nvarchar(50) NULL, EncryptedPassword nvarchar(255) NULL,
    CheckInsurance bit NULL, StartupTime nvarchar(50) NULL, RoomName nvarchar(255) NULL, RoomSize int NULL,
    TrackingInterval int NULL, Stamp nvarchar(255) NULL, SessionLength nvarchar(50) NULL,
    CheckInsuranceBenefit bit NULL, MaxResults nvarchar(50) NULL, SearchResults nvarchar(255) NULL, CheckEligibility bit NULL
)
GO
-- The one row the options' OK button updates (its updates have no WHERE); room columns and tracking interval are numbers.
INSERT INTO maProgramOptions (RoomSize, TrackingInterval) VALUES (1, 0)
GO
CREATE TABLE ProgramOptions (
    ImageCategories nvarchar(max) NULL,
    ScannerAnnotation nvarchar(255) NULL
)
GO
CREATE TABLE tblError64 (
    ErrorID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ErrorDate datetime NULL DEFAULT (GETDATE()),
    ErrorMessage nvarchar(max) NULL,
    ErrorStackTrace nvarchar(max) NULL,
    ErrorMethod nvarchar(255) NULL,
    ErrorUser nvarchar(50) NULL,
    ErrorComputer nvarchar(50) NULL,
    VersionNumber nvarchar(50) NULL
)
GO

-- ============================================================ users, profiles, locations
-- The users frmUsers keeps (userlist) are the users who log in: tblUser is their view.
CREATE TABLE userlist (
    idx int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    usersName nvarchar(50) NULL, usersLname nvarchar(50) NULL, usersFname nvarchar(50) NULL, usersMname nvarchar(50) NULL,
    signature nvarchar(255) NULL, loginName nvarchar(50) NULL, branchAccess nvarchar(50) NULL, fax nvarchar(30) NULL,
    email nvarchar(100) NULL, activestatus bit NOT NULL DEFAULT 1, zip nvarchar(20) NULL, pass nvarchar(255) NULL,
    employeeID nvarchar(50) NULL, cityTown nvarchar(50) NULL, houseStreet nvarchar(100) NULL, barangay nvarchar(50) NULL,
    branch nvarchar(50) NULL, provinceState nvarchar(50) NULL, loginPassword nvarchar(255) NULL,
    dateregistered datetime NULL, mobile nvarchar(30) NULL,
    PasswordExpirationDate datetime NOT NULL DEFAULT (GETDATE())
)
GO
CREATE VIEW tblUser AS
SELECT idx AS UserId, loginName AS LoginName, ISNULL(usersFname, '') AS FirstName, ISNULL(usersLname, '') AS LastName,
    usersMname AS MiddleInitial, loginPassword AS Password, PasswordExpirationDate, activestatus AS Active
FROM userlist;
GO
CREATE PROCEDURE GetUserInfoByLoginName @LoginName nvarchar(50) AS
SELECT UserId, LoginName, FirstName, LastName, MiddleInitial, Password, PasswordExpirationDate FROM tblUser WHERE LoginName = @LoginName;
GO
CREATE PROCEDURE GetUserInfoByUserId @UserId int AS
SELECT UserId, LoginName, FirstName, LastName, MiddleInitial, Password, PasswordExpirationDate FROM tblUser WHERE UserId = @UserId;
GO
CREATE PROCEDURE spSatisfyChange @UserId nvarchar(50), @Password nvarchar(255) AS
UPDATE userlist SET loginPassword = @Password,
    PasswordExpirationDate = DATEADD(day, (SELECT PasswordExpireDays FROM tblProgramOptions WHERE UID = 'platinum'), GETDATE())
WHERE loginName = @UserId;
GO
CREATE PROCEDURE spGetAllUsers @dtmAlert datetime = NULL, @intAddedBy int = NULL, @intAlertStatus int = NULL AS
SELECT UserId, LoginName, FirstName, LastName FROM tblUser WHERE Active = 1 ORDER BY LastName, FirstName;
GO
CREATE TABLE Locations (
    LocationID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Name nvarchar(100) NOT NULL,
    Line1 nvarchar(100) NULL, Line2 nvarchar(100) NULL, City nvarchar(50) NULL, County nvarchar(50) NULL,
    PostalCode nvarchar(20) NULL, Telephone nvarchar(30) NULL, Fax nvarchar(30) NULL,
    ClinicID int NULL DEFAULT 0, DefaultDuration int NULL, SurchargePercent decimal(9,2) NULL, TaxCode nvarchar(20) NULL,
    Country nvarchar(50) NULL, IsDefault bit NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE sp_GetCCLocations @pClinicID int = NULL AS
SELECT LocationID, Name FROM Locations WHERE @pClinicID IS NULL OR ClinicID = @pClinicID ORDER BY Name;
GO
CREATE PROCEDURE mpsFetchLocation @LocationID int AS
SELECT LocationID, Name, Line1, Line2, City, County, PostalCode, Telephone, Fax, DefaultDuration, SurchargePercent, TaxCode, Country, IsDefault
FROM Locations WHERE LocationID = @LocationID;
GO
CREATE PROCEDURE mpsCheckIfLocationIsExisting @LocationName nvarchar(100), @LocationID int AS
SELECT COUNT(*) FROM Locations WHERE Name = @LocationName AND LocationID <> @LocationID;
GO
CREATE PROCEDURE mpLocationsUpd @LocationID int, @Name nvarchar(100), @Line1 nvarchar(100) = NULL, @Line2 nvarchar(100) = NULL,
    @City nvarchar(50) = NULL, @County nvarchar(50) = NULL, @PostalCode nvarchar(20) = NULL, @Telephone nvarchar(30) = NULL, @Fax nvarchar(30) = NULL AS
UPDATE Locations SET Name = @Name, Line1 = @Line1, Line2 = @Line2, City = @City, County = @County, PostalCode = @PostalCode,
    Telephone = @Telephone, Fax = @Fax WHERE LocationID = @LocationID;
GO
-- Per-user calendar view settings and the providers shown (typed dataset tblProvidersTemp).
CREATE TABLE tblProvidersTemp (
    UserID int NOT NULL,
    ScheduleID int NULL, CalendarViewTypeID int NULL, ResourcesPerPage int NULL, WorkWeekResourcesPerPage int NULL,
    WeekResourcesPerPage int NULL, MonthResourcesPerPage int NULL, TimelineResourcesPerPage int NULL,
    SkinName nvarchar(50) NULL,
    ProviderId bigint IDENTITY(1,1) NOT NULL PRIMARY KEY, Provider nvarchar(50) NOT NULL DEFAULT '',
    Shown bit NOT NULL DEFAULT 1 -- ticked in the calendar's list of doctors
)
GO
-- The calendar stores the user's view over every row of the user: the doctors keep the location they were saved at.
CREATE TRIGGER trgProvidersTempKeepLocation ON tblProvidersTemp AFTER UPDATE AS
IF UPDATE(ScheduleID)
UPDATE tblProvidersTemp SET ScheduleID = (SELECT deleted.ScheduleID FROM deleted WHERE deleted.ProviderId = tblProvidersTemp.ProviderId)
WHERE Provider <> '' AND ProviderId IN (SELECT ProviderId FROM deleted)
GO
-- The user's profile read at start: the view row the calendar stores in tblProvidersTemp (no provider).
CREATE VIEW tblUserProfile AS
SELECT UserID AS UserId, ScheduleID AS LocationId, CalendarViewTypeID AS ActiveView, ResourcesPerPage AS DaysVisibleProviders,
    WeekResourcesPerPage AS WeekVisibleProviders, WorkWeekResourcesPerPage AS WorkWeekVisibleProviders,
    MonthResourcesPerPage AS MonthVisibleProviders, TimelineResourcesPerPage AS TimeLineVisibleProviders, SkinName AS Theme
FROM tblProvidersTemp WHERE Provider = '';
GO
CREATE PROCEDURE GetUserProfile @UserId int AS
SELECT p.UserId, p.LocationId, l.Name, p.ActiveView, p.DaysVisibleProviders, p.WeekVisibleProviders,
    p.WorkWeekVisibleProviders, p.MonthVisibleProviders, p.TimeLineVisibleProviders, p.Theme
FROM tblUserProfile p LEFT JOIN Locations l ON l.LocationID = p.LocationId WHERE p.UserId = @UserId;
GO
CREATE PROCEDURE sp_GetCommunitiesForProviders @UserId int AS
SELECT UserID, ProviderId, Provider FROM tblProvidersTemp WHERE UserID = @UserId AND Provider <> '' AND Shown = 1;
GO
CREATE PROCEDURE sp_User_Info @key int AS
SELECT idx, usersName, usersLname, usersFname, usersMname, loginName, email, mobile, fax, branch, activestatus FROM userlist WHERE idx = @key;
GO
CREATE PROCEDURE usp_UserLoginNameDupes @login_name nvarchar(50) AS
SELECT COUNT(*) FROM userlist WHERE loginName = @login_name;
GO
CREATE PROCEDURE usp_UserLoginNameDupesUpdate @login_name nvarchar(50), @User_ID int AS
SELECT COUNT(*) FROM userlist WHERE loginName = @login_name AND idx <> @User_ID;
GO
CREATE TABLE user_Locations (
    Key_value int NOT NULL,
    Location nvarchar(100) NULL
)
GO
-- frmUsers: the user's groups, branches and providers.
CREATE TABLE usergroupaccess (userIdx int NOT NULL, groupName nvarchar(100) NOT NULL)
GO
CREATE TABLE userbranchaccess (userIdx int NOT NULL, branchName nvarchar(100) NOT NULL)
GO
CREATE TABLE User_Providers (User_ID int NOT NULL, Provider_ID int NOT NULL)
GO
-- The user row frmUsers' edit tab loads (SELECT * FROM Users WHERE User_ID = @User_ID) and saves.
CREATE TABLE Users (
    User_ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    User_First_Name nvarchar(50) NULL, User_Last_Name nvarchar(50) NULL, User_Middle_Initial nvarchar(5) NULL,
    User_Login_Name nvarchar(50) NULL, User_Profile_Name nvarchar(50) NULL, User_Password nvarchar(255) NULL,
    User_Title nvarchar(50) NULL, User_Notes nvarchar(max) NULL, User_Email_Address nvarchar(100) NULL,
    User_Certification nvarchar(50) NULL, User_Specialty nvarchar(50) NULL, User_Last_NPI nvarchar(20) NULL,
    User_First_NPI nvarchar(20) NULL, User_Currently_Active bit NOT NULL DEFAULT 1, User_Group_NPI nvarchar(20) NULL,
    User_Role nvarchar(50) NULL, User_Text nvarchar(max) NULL
)
GO
-- The users grid's deactivation (frmUsers.9.vb) updates usr: the users of userlist under their other names.
CREATE VIEW usr AS
SELECT idx AS id, usersName AS usrnam, CASE WHEN activestatus = 1 THEN 'act' ELSE 'inact' END AS ustatus FROM userlist
GO
CREATE TRIGGER trgUsrStatus ON usr INSTEAD OF UPDATE AS
UPDATE userlist SET activestatus = 0 WHERE idx IN (SELECT id FROM inserted WHERE ustatus = 'inact')
GO
CREATE TABLE lUsers (
    UserId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UserNum nvarchar(20) NULL,
    UserFullName nvarchar(100) NULL
)
GO
-- Initial signature profiles saved at login (frmSignatureCapture): the user's, and the user's as a provider.
CREATE TABLE UserSignatureProfiles (
    UserNum int NOT NULL, UserId int NULL, UserFullName nvarchar(100) NULL, IsProvider bit NOT NULL DEFAULT 0,
    DateCreated datetime NULL DEFAULT (GETDATE())
)
GO
CREATE PROCEDURE SaveUserProfileInitial @UserId int, @UserFullName nvarchar(100), @UserNum int AS
IF NOT EXISTS (SELECT 1 FROM UserSignatureProfiles WHERE UserNum = @UserNum AND IsProvider = 0)
    INSERT INTO UserSignatureProfiles (UserNum, UserId, UserFullName, IsProvider) VALUES (@UserNum, @UserId, @UserFullName, 0);
GO
CREATE PROCEDURE SaveUserProfileProvidersInitial @UserFullName nvarchar(100), @UserNum int AS
IF NOT EXISTS (SELECT 1 FROM UserSignatureProfiles WHERE UserNum = @UserNum AND IsProvider = 1)
    INSERT INTO UserSignatureProfiles (UserNum, UserFullName, IsProvider) VALUES (@UserNum, @UserFullName, 1);
GO

-- ============================================================ appointments
-- The scheduler's appointments (typed dataset PlatinumDataSet.Appointments) and the reminder call list's columns.
CREATE TABLE Appointments (
    UniqueID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Type int NULL, StartDate datetime NULL, EndDate datetime NULL, AllDay bit NULL,
    Subject nvarchar(255) NULL, Location nvarchar(255) NULL, Description nvarchar(max) NULL,
    Status int NULL, Label int NULL, ResourceID bigint NULL, ReminderInfo nvarchar(max) NULL, RecurrenceInfo nvarchar(max) NULL,
    PatientId bigint NULL, UserId int NULL, DateEntered datetime NULL DEFAULT (GETDATE()), Transportation bit NULL,
    RecurrenceId int NULL, LocationId int NULL, TransportationRemarks nvarchar(255) NULL, TransportationAddress nvarchar(255) NULL,
    OrigStartDate datetime NULL, OrigEndDate datetime NULL, Alert bit NULL, AlertRemarks nvarchar(255) NULL, AlertActive bit NULL,
    PatientTitle nvarchar(20) NULL, PatientFirstname nvarchar(50) NULL, DoctorId int NULL, Samedaycheck_Email bit NOT NULL DEFAULT 0,
    -- The reminder call list's names for the calendar's columns (the calendar writes the patient's name as the subject;
    -- the status, 0 none, is Published there).
    Appt_id AS (UniqueID), Patient_id AS (PatientId), PatientSurname AS (Subject), Start AS (StartDate), Published AS (ISNULL(Status, 0)),
    ApptEntryTime AS (DateEntered), Doctors_Dorder AS (ResourceID)
)
GO
-- Names of the values of Appointments.Status ('Attended', 'Confirmed', 'Cancelled', 'No Show', 'Deleted', ...); 1-4 by the codes frmAppointmentHistory's filters use, 0 (none) unnamed.
CREATE TABLE AppointmentStatuses (
    StatusID int NOT NULL PRIMARY KEY,
    StatusName nvarchar(50) NULL
)
GO
INSERT INTO AppointmentStatuses (StatusID, StatusName) VALUES (1, 'Cancelled'), (2, 'Confirmed'), (3, 'Attended'), (4, 'No Show')
GO
-- The calendar's labels: an appointment's Label is its category's position in CategoryID order (from 0).
CREATE TABLE AppointmentCategories (
    CategoryID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Category nvarchar(100) NOT NULL,
    Color int NOT NULL DEFAULT 0,
    Duration int NOT NULL DEFAULT 0,
    DefaultCategory bit NOT NULL DEFAULT 0
)
GO
-- Colours are opaque ARGB values (Color.ToArgb); -1 is white.
INSERT INTO AppointmentCategories (Category, Color) VALUES ('Appointment', -1)
GO
CREATE PROCEDURE qsp_d_GetAppointmentCategory @Label int = NULL AS
SELECT CategoryID, Category, Color, Duration, DefaultCategory FROM AppointmentCategories WHERE @Label IS NULL OR CategoryID = @Label ORDER BY CategoryID;
GO
CREATE PROCEDURE usp_DeleteAppointmentCategory @CategoryID int AS
DELETE FROM AppointmentCategories WHERE CategoryID = @CategoryID;
GO
CREATE PROCEDURE qsp_s_GetAppointmentByUniqueID @UniqueId int AS
SELECT a.UniqueID, a.Type, a.StartDate, a.EndDate, a.AllDay, a.Subject, a.Location, a.Description, a.Status, a.Label,
    a.ResourceID, a.ReminderInfo, a.RecurrenceInfo, a.PatientId, a.UserId, a.DateEntered, a.Transportation, a.RecurrenceId, a.LocationId
FROM Appointments a WHERE a.UniqueID = @UniqueId;
GO
-- Columns 0-17 as clsAppointment.GetAppointmentByID reads them for the patient its callers pass; the patient has no other phone or insurance here.
CREATE PROCEDURE qsp_s_GetAppointmentByRecurrencePatternId @id1 int AS
SELECT p.FirstName + ' ' + p.LastName, p.Address1, p.City, p.State, p.ZipCode, p.HomePhone, p.CellPhone, p.WorkPhone,
    p.WorkPhoneExt, p.Email, ISNULL(p.LastName, '') + ', ' + ISNULL(p.FirstName, ''), NULL, NULL, NULL, NULL, NULL, NULL, NULL
FROM Patient p WHERE p.PatientID = @id1;
GO
CREATE TABLE AppointmentHistory (
    HistoryID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PatientId int NOT NULL,
    AppointmentId int NULL,
    StartDate datetime NULL, EndDate datetime NULL,
    Provider nvarchar(100) NULL, Subject nvarchar(255) NULL,
    AppointmentStatus int NULL, Deleted bit NOT NULL DEFAULT 0, DeleteReason nvarchar(255) NULL
)
GO
-- frmAppointmentHistory's rows: the booked appointments, and the deleted ones kept in AppointmentHistory; the
-- status by name ('Deleted' for a deleted one), as its totals count them, and the login of the user who entered the
-- visit. vAppointmentHistoryReport prints these rows; the procedures hand the grid its designed columns.
CREATE VIEW vAppointmentHistoryGrid AS
SELECT a.PatientId, a.UniqueID AS intAppointmentId, a.StartDate AS tiStartDate, a.EndDate AS tiEndDate,
    ISNULL(s.StatusName, '') AS Status, a.Location, r.Provider AS chvresource, u.LoginName AS inintial, a.Status AS AppointmentStatus, 0 AS Deleted
FROM Appointments a LEFT JOIN AppointmentStatuses s ON s.StatusID = a.Status LEFT JOIN tblProvidersTemp r ON r.ProviderId = a.ResourceID
    LEFT JOIN tblUser u ON u.UserId = a.UserId
UNION ALL
SELECT h.PatientId, h.AppointmentId, h.StartDate, h.EndDate, 'Deleted', '', h.Provider, NULL, h.AppointmentStatus, h.Deleted
FROM AppointmentHistory h WHERE h.Deleted = 1
GO
CREATE PROCEDURE usp_GetAllAppointmentHistory @intPatientId int AS
SELECT intAppointmentId, tiStartDate, tiEndDate, Status, Location, chvresource, inintial FROM vAppointmentHistoryGrid WHERE PatientId = @intPatientId ORDER BY tiStartDate DESC;
GO
CREATE PROCEDURE usp_GetAllAppointmentHistoryAllNoDelete @intPatientId int, @intAppointmentStatus int = NULL AS
SELECT intAppointmentId, tiStartDate, tiEndDate, Status, Location, chvresource, inintial FROM vAppointmentHistoryGrid WHERE PatientId = @intPatientId AND Deleted = 0 ORDER BY tiStartDate DESC;
GO
CREATE PROCEDURE usp_GetAllAppointmentHistoryByStatus @intPatientId int, @intAppointmentStatus int AS
SELECT intAppointmentId, tiStartDate, tiEndDate, Status, Location, chvresource, inintial FROM vAppointmentHistoryGrid WHERE PatientId = @intPatientId AND AppointmentStatus = @intAppointmentStatus AND Deleted = 0 ORDER BY tiStartDate DESC;
GO
CREATE PROCEDURE usp_GetAllAppointmentHistoryDelete @intPatientId int AS
SELECT intAppointmentId, tiStartDate, tiEndDate, Status, Location, chvresource, inintial FROM vAppointmentHistoryGrid WHERE PatientId = @intPatientId AND Deleted = 1 ORDER BY tiStartDate DESC;
GO
CREATE TABLE appointment (
    AptNum int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AptReasonNotes nvarchar(max) NULL
)
GO
-- A booking from the waiting list (frmAddAppointmentWaiting); CheckedIn holds the end it computes.
CREATE TABLE Scheduler (
    SchedulerId int IDENTITY(1,1) NOT NULL PRIMARY KEY, AppointmentId int NULL,
    AppointmentDate datetime NULL, Confirmed bit NULL, CheckedIn datetime NULL, PatientID int NULL, Appointment nvarchar(255) NULL,
    Location nvarchar(100) NULL, Res2 nvarchar(100) NULL, Res1Color nvarchar(20) NULL, Res2Color nvarchar(20) NULL,
    ResourceId int NULL, ConfirmedById int NULL, AppointmentTypeId int NULL, AMA bit NULL, PreviousApptWarning nvarchar(255) NULL,
    WaitingListId int NULL, AptNum int NULL, TextPublish nvarchar(255) NULL, ConfirmedByUtilizer bit NULL, ClickProceed bit NULL,
    Resource nvarchar(100) NULL, AppointmentType nvarchar(100) NULL, LocationId int NULL, AppointmentColor nvarchar(20) NULL,
    PatientCell nvarchar(30) NULL
)
GO
-- The calendar reads Appointments: each booking goes there as the calendar books (AddAppt), at the waiting entry's location,
-- in its doctor's column (the entry's resource at its location).
CREATE TRIGGER Scheduler_Appointments ON Scheduler AFTER INSERT AS
INSERT INTO Appointments (Type, Status, Label, AllDay, StartDate, EndDate, Subject, Location, PatientId, ResourceID, LocationId)
SELECT 0, 0, 0, 0, inserted.AppointmentDate, inserted.CheckedIn, inserted.Appointment, inserted.Location, inserted.PatientID,
    (SELECT r.resid FROM Schedule_WaitingList w INNER JOIN tblresoursename r ON r.resourcename = w.Resource AND r.location_id = w.LocationId
     WHERE w.WaitingListId = inserted.WaitingListId),
    (SELECT w.LocationId FROM Schedule_WaitingList w WHERE w.WaitingListId = inserted.WaitingListId)
FROM inserted
GO
CREATE TABLE Schedule_WaitingList (
    WaitingListId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PatientID int NULL, ResourceId int NULL, LocationId int NULL, DateEntered datetime NULL DEFAULT (GETDATE()),
    ExpiryDate datetime NULL, Remarks nvarchar(max) NULL, AppointmentType nvarchar(100) NULL, Resource nvarchar(100) NULL
)
GO
-- frmWaitingList's grid (gc_ReportRunSWaitingList): columns 0-6 as it names them, then the ids it hides (7 patient, 8 type, 9 resource, 10 location).
CREATE PROCEDURE ReportRunSWaitingList AS
SELECT w.WaitingListId AS ID, ISNULL(p.LastName, '') + ', ' + ISNULL(p.FirstName, '') AS Name, w.AppointmentType, w.Resource AS Provider,
    w.DateEntered, w.ExpiryDate AS ExpirationDate, w.Remarks AS [Patient Remarks], w.PatientID, t.AppointmentTypeID, w.ResourceId, w.LocationId
FROM Schedule_WaitingList w LEFT JOIN Patient p ON p.PatientID = w.PatientID LEFT JOIN AppointmentTypes t ON t.AppointmentType = w.AppointmentType
ORDER BY w.DateEntered;
GO
CREATE TABLE SYSTEM_DEFAULTS (
    NumberID int NOT NULL PRIMARY KEY,
    NumberValue int NULL
)
GO
CREATE TABLE agents (
    Code nvarchar(20) NOT NULL PRIMARY KEY,
    BookingWeek int NULL
)
GO
CREATE TABLE AppointmentTypes (
    AppointmentTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AppointmentType nvarchar(100) NOT NULL,
    Duration int NULL
)
GO
-- The quick booking: no transport, alert or repeat, as the appointment form saves a visit without them.
CREATE PROCEDURE AddAppt @apptStatus int = NULL, @apptStartDateTime datetime = NULL, @apptEndDateTime datetime = NULL,
    @apptAllDay bit = NULL, @apptSubject nvarchar(255) = NULL, @apptLocation nvarchar(255) = NULL, @apptAddress nvarchar(255) = NULL,
    @apptLabel int = NULL, @apptClientID int = NULL, @apptInstructorResourceID int = NULL, @apptResource nvarchar(max) = NULL,
    @apptSynchID nvarchar(50) = NULL, @CreatedBy int = NULL, @apptAppointmentTypeID int = NULL, @apptRecurring bit = NULL,
    @Duration int = NULL, @apptInstructorId int = NULL, @apptRecurrenceInfo nvarchar(max) = NULL, @apptReminderInfo nvarchar(max) = NULL,
    @DateCreated nvarchar(30) = NULL, @ModifiedBy nvarchar(30) = NULL, @DateModified nvarchar(30) = NULL AS
INSERT INTO Appointments (Type, Status, StartDate, EndDate, OrigStartDate, OrigEndDate, AllDay, Subject, Location, TransportationAddress, Label, PatientId,
    ResourceID, UserId, LocationId, RecurrenceInfo, ReminderInfo, Transportation, TransportationRemarks, Alert, AlertActive, AlertRemarks, RecurrenceId)
VALUES (0, @apptStatus, @apptStartDateTime, @apptEndDateTime, @apptStartDateTime, @apptEndDateTime, @apptAllDay, @apptSubject, @apptLocation, @apptAddress, @apptLabel,
    @apptClientID, @apptInstructorResourceID, @CreatedBy, @apptInstructorId, @apptRecurrenceInfo, @apptReminderInfo, 0, '', 0, 0, '', 0);
GO
CREATE TABLE tblAppointments (
    FldAppointmentID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    FldPatientID int NULL, FldAppointmentDate datetime NULL, FldPatientName nvarchar(100) NULL,
    FldEmail nvarchar(100) NULL, FldProvider nvarchar(100) NULL,
    FldAppointmentTime nvarchar(10) NULL, FldAppointmentType nvarchar(100) NULL, FldModifiedDate datetime NULL,
    FldStage nvarchar(100) NULL, [Stage Last Updated] datetime NULL
)
GO
CREATE TABLE billingDate (
    fldmonth datetime NULL, fldquarterEnd datetime NULL, fldUserName nvarchar(50) NULL,
    fldBillType nvarchar(50) NULL, fldScheduleId int NULL, fldUserID int NULL, fldCustomerId int NULL
)
GO
-- frmRecurrenceCustom: one billing schedule row per recurrence chosen.
CREATE PROCEDURE spinsertBillingDateDaily @fldCustomerId int, @fldBillType nvarchar(50), @fldUserID int AS
INSERT INTO billingDate (fldCustomerId, fldBillType, fldUserID) VALUES (@fldCustomerId, @fldBillType, @fldUserID);
GO
CREATE PROCEDURE spinsertBillingDateWeekly @fldScheduleId int, @fldBillType nvarchar(50), @fldUserID int AS
INSERT INTO billingDate (fldScheduleId, fldBillType, fldUserID) VALUES (@fldScheduleId, @fldBillType, @fldUserID);
GO
CREATE PROCEDURE spinsertBillingDateMonthly @fldScheduleId int, @fldmonth datetime, @fldBillType nvarchar(50), @fldUserID int AS
INSERT INTO billingDate (fldScheduleId, fldmonth, fldBillType, fldUserID) VALUES (@fldScheduleId, @fldmonth, @fldBillType, @fldUserID);
GO
CREATE PROCEDURE spinsertBillingQuarterly @fldScheduleId int, @fldmonth datetime, @fldquarterEnd datetime, @fldBillType nvarchar(50), @fldUserID int AS
INSERT INTO billingDate (fldScheduleId, fldmonth, fldquarterEnd, fldBillType, fldUserID) VALUES (@fldScheduleId, @fldmonth, @fldquarterEnd, @fldBillType, @fldUserID);
GO
CREATE PROCEDURE spinsertBillingDaily @fldmonth datetime, @fldquarterEnd datetime, @fldBillType nvarchar(50), @fldScheduleId int = NULL, @fldUserID int = NULL AS
INSERT INTO billingDate (fldmonth, fldquarterEnd, fldBillType, fldScheduleId, fldUserID) VALUES (@fldmonth, @fldquarterEnd, @fldBillType, @fldScheduleId, @fldUserID);
GO
CREATE TABLE lookups (
    lkp_key nvarchar(50) NOT NULL PRIMARY KEY,
    val nvarchar(255) NULL
)
GO

-- ============================================================ alerts
CREATE TABLE tblAlerts (
    intAlertId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    intAlertType int NOT NULL DEFAULT 0, -- 0 general, 1 user, 2 patient, 3 appointment
    intPatientID int NULL, intAppointmentID int NULL, intToUser int NULL,
    intAddedBy int NULL, dtmAlertDate datetime NULL, dtmAlertEnd datetime NULL,
    strRemarks nvarchar(max) NULL, bitActive bit NOT NULL DEFAULT 1
)
GO
-- frmAlerts' list columns (its grid's DataPropertyNames) beside the columns its lists filter on; the type names
-- are the ones frmAlerts' update tells apart. Appointment alerts are the ones typed on the appointment form
-- (Appointments.Alert, AlertActive, AlertRemarks), under the appointment's ID.
-- The alert's name is its patient's (an appointment's subject where it has none); Entered By is the login name of the user who added it.
CREATE VIEW vAlertList AS
SELECT a.intAlertId AS intAlertID, a.bitActive AS Active, CASE a.intAlertType WHEN 0 THEN 'General' WHEN 1 THEN 'User' WHEN 2 THEN 'Patients' ELSE 'Appointments' END AS strAlertType,
    ISNULL(p.LastName + ', ' + p.FirstName, '') AS strName, a.dtmAlertDate AS dtmAlert, ISNULL(u.LoginName, '') AS [strEntered By], a.strRemarks,
    a.intAlertType, a.intPatientID, a.intAppointmentID, a.intToUser, a.intAddedBy, a.dtmAlertDate, a.dtmAlertEnd, a.bitActive
FROM tblAlerts a LEFT JOIN Patient p ON p.PatientID = a.intPatientID LEFT JOIN tblUser u ON u.UserId = a.intAddedBy WHERE a.intAlertType <> 3
UNION ALL
SELECT ap.UniqueID, ISNULL(ap.AlertActive, 0), 'Appointments', ISNULL(p.LastName + ', ' + p.FirstName, ISNULL(ap.Subject, '')), ap.StartDate, ISNULL(u.LoginName, ''), ap.AlertRemarks,
    3, ap.PatientId, ap.UniqueID, NULL, ap.UserId, ap.StartDate, ap.EndDate, ISNULL(ap.AlertActive, 0)
FROM Appointments ap LEFT JOIN Patient p ON p.PatientID = ap.PatientId LEFT JOIN tblUser u ON u.UserId = ap.UserId WHERE ap.Alert = 1
GO
CREATE VIEW vAlerts AS
SELECT a.intAppointmentID AS ApptID, a.intPatientID AS PtID, p.Provider, ap.Subject AS Subj, a.strRemarks AS Note,
    a.intToUser AS ToUser, a.bitActive AS Alert, a.dtmAlertDate AS AlertStart, a.dtmAlertEnd AS AlertEnd,
    ap.StartDate AS ApptStart, ap.EndDate AS ApptEnd
FROM tblAlerts a LEFT JOIN Appointments ap ON ap.UniqueID = a.intAppointmentID LEFT JOIN tblProvidersTemp p ON p.ProviderId = ap.ResourceID
GO
-- frmAlerts: status 1 is a general alert (no recipient), 4 one for the user in @intAddedBy; @intCenterId is who adds it.
CREATE PROCEDURE spAddAlert @dtmAlert datetime, @intAlertStatus int, @intAddedBy int, @bitActive bit, @strRemarks nvarchar(max), @intCenterId int AS
INSERT INTO tblAlerts (intAlertType, intToUser, intAddedBy, dtmAlertDate, strRemarks, bitActive)
VALUES (CASE WHEN @intAlertStatus = 4 THEN 1 ELSE 0 END, CASE WHEN @intAlertStatus = 4 THEN @intAddedBy END, @intCenterId, @dtmAlert, @strRemarks, @bitActive);
SELECT SCOPE_IDENTITY();
GO
CREATE PROCEDURE spGetUserAlerts @intAddedBy int AS
SELECT intAlertID, Active, strAlertType, strName, dtmAlert, [strEntered By], strRemarks FROM vAlertList WHERE intAlertType = 1 AND (intToUser = @intAddedBy OR intAddedBy = @intAddedBy) AND bitActive = 1;
GO
CREATE PROCEDURE spGetExpiredAlerts @intAddedBy int = NULL, @intPatientID int = NULL, @bitActive bit = NULL, @dteStart datetime = NULL, @dteEnd datetime = NULL AS
SELECT intAlertID, Active, strAlertType, strName, dtmAlert, [strEntered By], strRemarks FROM vAlertList WHERE dtmAlertEnd < GETDATE();
GO
CREATE PROCEDURE spGetPatientAlertsByPatientID @intPatientID int, @bitActive bit, @dteStart datetime, @dteEnd datetime AS
SELECT intAlertID, Active, strAlertType, strName, dtmAlert, [strEntered By], strRemarks FROM vAlertList WHERE intAlertType = 2 AND intPatientID = @intPatientID AND bitActive = @bitActive
    AND dtmAlertDate BETWEEN @dteStart AND @dteEnd;
GO
CREATE PROCEDURE spGetPatientAlerts @intPatientID int = NULL AS
SELECT intAlertID, Active, strAlertType, strName, dtmAlert, [strEntered By], strRemarks FROM vAlertList WHERE intAlertType = 2 AND (@intPatientID IS NULL OR intPatientID = @intPatientID) AND bitActive = 1;
GO
-- frmAlerts' list: the grid's columns.
CREATE PROCEDURE spGetGeneralAlerts AS
SELECT intAlertID, Active, strAlertType, strName, dtmAlert, [strEntered By], strRemarks FROM vAlertList WHERE intAlertType = 0 AND bitActive = 1;
GO
CREATE PROCEDURE spGetAppointmentAlerts @intAppointmentID int = NULL AS
SELECT intAlertID, Active, strAlertType, strName, dtmAlert, [strEntered By], strRemarks FROM vAlertList WHERE intAlertType = 3 AND bitActive = 1 AND (@intAppointmentID IS NULL OR intAppointmentID = @intAppointmentID);
GO
CREATE PROCEDURE spGetAlertsToUpdate @intAddedBy int, @dteStart datetime, @dteEnd datetime, @bitActive bit AS
SELECT intAlertID, Active, strAlertType, strName, dtmAlert, [strEntered By], strRemarks FROM vAlertList WHERE intAddedBy = @intAddedBy AND bitActive = @bitActive AND dtmAlertDate BETWEEN @dteStart AND @dteEnd;
GO
CREATE PROCEDURE spUpdatePatientAlert @intAlertId int, @strRemarks nvarchar(max), @bitActive bit = 1 AS
UPDATE tblAlerts SET strRemarks = @strRemarks, bitActive = @bitActive WHERE intAlertId = @intAlertId;
SELECT @intAlertId;
GO
-- frmAlerts: an appointment alert (the appointment form's alert fields) changed in the list.
CREATE PROCEDURE spUpdateAlert @intAlertId int, @bitActive bit, @strRemarks nvarchar(max), @dtmAlertDate datetime = NULL AS
UPDATE Appointments SET AlertActive = @bitActive, AlertRemarks = @strRemarks WHERE UniqueID = @intAlertId;
GO
CREATE PROCEDURE spUpdateGeneralAlert @intAlertId int, @bitActive bit, @strRemarks nvarchar(max), @dtmAlertDate datetime AS
UPDATE tblAlerts SET bitActive = @bitActive, strRemarks = @strRemarks, dtmAlertDate = @dtmAlertDate WHERE intAlertId = @intAlertId AND intAlertType = 0;
SELECT @intAlertId;
GO

-- ============================================================ patients
CREATE TABLE Patient (
    PatientID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PatientNumber nvarchar(20) NULL,
    FirstName nvarchar(50) NULL, LastName nvarchar(50) NULL, MiddleName nvarchar(50) NULL, Gender nvarchar(10) NULL,
    DateOfBirth datetime NULL,
    Address1 nvarchar(100) NULL, Address2 nvarchar(100) NULL, City nvarchar(50) NULL, State nvarchar(20) NULL, ZipCode nvarchar(20) NULL,
    MailingAddress1 nvarchar(100) NULL, MailingAddress2 nvarchar(100) NULL, MailingCity nvarchar(50) NULL,
    MailingState nvarchar(20) NULL, MailingZip nvarchar(20) NULL,
    HomePhone nvarchar(20) NULL, CellPhone nvarchar(20) NULL, WorkPhone nvarchar(20) NULL, WorkPhoneExt nvarchar(10) NULL,
    Email nvarchar(100) NULL, Email2 nvarchar(100) NULL, Active bit NOT NULL DEFAULT 1, XPos int NULL, YPos int NULL,
    -- as the patient tab's new-patient save writes them (tblPatientDetails)
    BatchFlag nvarchar(10) NULL, Password nvarchar(255) NULL,
    Title nvarchar(20) NULL, ProfessionID int NULL, Work nvarchar(30) NULL, Home nvarchar(30) NULL, Mobile nvarchar(30) NULL,
    Counselling bit NULL, Couns nvarchar(50) NULL, Rebate money NULL, Rebate2 money NULL,
    CounsContDB nvarchar(50) NULL, CounsMOB nvarchar(50) NULL, ReferralDate datetime NULL, Referrer nvarchar(100) NULL,
    ReferrerID int NULL, AuthorisationStatus nvarchar(50) NULL, PaymentTypeID int NULL, FundingIPIPIndicator nvarchar(10) NULL,
    RedMedNo nvarchar(50) NULL, AuthNo nvarchar(50) NULL, ReviewDate datetime NULL, MedicareNo nvarchar(50) NULL,
    MedicareNoExpiry datetime NULL, MedicareIndex nvarchar(10) NULL, DVA bit NULL, DVANo nvarchar(50) NULL,
    DVAIndex nvarchar(10) NULL, DVAExpiry datetime NULL, DVAContactNumber nvarchar(30) NULL, DVAFirstname nvarchar(50) NULL,
    DVALastname nvarchar(50) NULL, ProviderLocationID int NULL, FolderNo nvarchar(50) NULL, InsCorpClassName nvarchar(100) NULL,
    AuthNumber nvarchar(50) NULL, AuthRefDate datetime NULL, AltRefNumber nvarchar(50) NULL, WCNumber nvarchar(50) NULL,
    WCRefDate datetime NULL, ConsultingStatus nvarchar(50) NULL, PaymentProfileID int NULL, MVANo nvarchar(50) NULL,
    MVAExpiryDate datetime NULL, MVAIndex nvarchar(10) NULL, ScriptGPLocationID int NULL, ScriptSpecialistLocationID int NULL,
    RedMedIssuedByGP bit NULL, AccidentDate datetime NULL, AccidentTime nvarchar(20) NULL, AtWork bit NULL, WithoutFault bit NULL,
    HealthInsuranceNumber nvarchar(50) NULL, HealthInsuranceExpiry datetime NULL, AccidentCompanyID int NULL,
    IsHitAndRun bit NULL, ReferralTypeID int NULL, PatientStatus nvarchar(50) NULL, StatusComment nvarchar(255) NULL,
    AddressLine1 nvarchar(100) NULL, AddressLine2 nvarchar(100) NULL, Suburb nvarchar(50) NULL, Postcode nvarchar(20) NULL,
    CorrespondenceAddressLine1 nvarchar(100) NULL, CorrespondenceAddressLine2 nvarchar(100) NULL,
    CorrespondenceSuburb nvarchar(50) NULL, CorrespondencePostcode nvarchar(20) NULL, CorrespondenceState nvarchar(20) NULL,
    LocationID int NULL, ClientTypeID int NULL, TypeOfClient nvarchar(50) NULL, ClientType nvarchar(50) NULL,
    NumberhistoryScheduled int NULL, ScheduledLocation nvarchar(100) NULL, AcceptingCharges bit NULL,
    ReferrerFirstname nvarchar(50) NULL, ReferrerLastname nvarchar(50) NULL, ReferrerTitle nvarchar(20) NULL,
    ReferrerPhone nvarchar(30) NULL, DoNotPhone bit NULL, DoNotSendAccountings bit NULL, DoNotSendMarketingInfo bit NULL,
    DoNotSendSMS bit NULL, ReceiveMonthlySatisfactionSurvey bit NULL, IsOHSReferral bit NULL, RegardsTo nvarchar(100) NULL,
    AtFault bit NULL, AtFaultAgreed bit NULL, SettlementReceived bit NULL, FromQBE bit NULL, Reversal bit NULL,
    Diagnosis nvarchar(max) NULL, Prognosis nvarchar(max) NULL, MedicareCardName nvarchar(100) NULL, DVACardName nvarchar(100) NULL,
    ACDNo nvarchar(50) NULL, ACDPaymentProfileID int NULL, DNRComment nvarchar(255) NULL,
    InitialContactDate datetime NULL, AppointmentDate datetime NULL, LastWorkoverCostContainmentDate datetime NULL,
    DNRDate datetime NULL, ACDExpiryDate datetime NULL, ReceivedCompleteFiles bit NULL, ReceivedIncompleteFiles bit NULL,
    ReceivedMedNotes bit NULL, RemovedNotes bit NULL, BrokenAppointment int NULL, RescheduledAppointment int NULL,
    -- as the patient tab's update writes them (frmMain.26)
    IsStaff bit NULL, Salutation nvarchar(20) NULL, NickName nvarchar(50) NULL, PreferredName nvarchar(50) NULL, KnownAs nvarchar(50) NULL,
    Next_of_Kin nvarchar(100) NULL, Emergency_Contact nvarchar(100) NULL, Carer nvarchar(100) NULL,
    ResponsiblePersonSalutation nvarchar(20) NULL, ResponsiblePersonFirstName nvarchar(50) NULL, ResponsiblePersonSurname nvarchar(50) NULL,
    ResponsiblePersonPhone nvarchar(30) NULL, ResponsiblePersonMobile nvarchar(30) NULL, ResponsiblePersonEmail nvarchar(100) NULL,
    Children int NULL, F10 nvarchar(50) NULL, Clinic int NULL, GP int NULL, Pager nvarchar(30) NULL, EmailDoctor nvarchar(100) NULL,
    AllergySummary nvarchar(max) NULL, OthersummaryofRisk nvarchar(max) NULL, PatientNotes1 nvarchar(max) NULL,
    PatientNotes2 nvarchar(max) NULL, PatientNotes3 nvarchar(max) NULL, Nexttaskitems nvarchar(max) NULL,
    Initialauditnotes nvarchar(max) NULL, Celebrateddate datetime NULL, YoungerchildrenAt int NULL, Copyservice nvarchar(100) NULL,
    Copybattery nvarchar(100) NULL, Skypeprefeence1 int NULL, Skypeprefeence2 int NULL, Title2 nvarchar(20) NULL,
    Firstname2 nvarchar(50) NULL, Lastname2 nvarchar(50) NULL, Medication nvarchar(max) NULL, AHSHubCode int NULL,
    PersonNumber int NULL, Reference nvarchar(100) NULL, Dateofdeath datetime NULL, Notes nvarchar(max) NULL,
    MightRequireDuty bit NULL, MightRequireCBT bit NULL, MightRequireRehab bit NULL,
    -- as the overwrite after a clash writes them (frmMain.27)
    Confidential bit NULL, MiddleInitials nvarchar(10) NULL, AlternateName nvarchar(100) NULL, Sex nvarchar(10) NULL,
    MaritalStatus nvarchar(20) NULL, SocialSecurityNumber nvarchar(20) NULL, DOB nvarchar(20) NULL, DOD nvarchar(20) NULL,
    SpouseFirstName nvarchar(50) NULL, SpouseLastName nvarchar(50) NULL, Accessories nvarchar(255) NULL, AllergicTo nvarchar(255) NULL,
    PolicyGroup nvarchar(50) NULL, Comments nvarchar(max) NULL, Race nvarchar(50) NULL, InPatient decimal(18,2) NULL,
    Height decimal(18,2) NULL, Weight nvarchar(20) NULL, BuildingName nvarchar(100) NULL, Floor nvarchar(20) NULL,
    Ward nvarchar(50) NULL, Room nvarchar(20) NULL, Bed nvarchar(20) NULL, Address1FormatID int NULL, Address2FPCGroupID int NULL,
    Address1Name nvarchar(100) NULL, Address1Street1 nvarchar(100) NULL, Address1Street2 nvarchar(100) NULL,
    Address1Street3 nvarchar(100) NULL, Address1Street4 nvarchar(100) NULL, Address1City nvarchar(50) NULL,
    Address1State nvarchar(20) NULL, Address1Postcode nvarchar(20) NULL, Address1Country nvarchar(50) NULL,
    Address1Phone1 nvarchar(30) NULL, Address1Phone2 nvarchar(30) NULL, Address1Distance decimal(18,2) NULL,
    Address1Rate decimal(18,2) NULL, Address1Fax nvarchar(30) NULL, Address1Mobile nvarchar(30) NULL, Address1TypeID int NULL,
    Address1RegionID int NULL, Address1IsInPhoneBook nvarchar(10) NULL, Address1Email nvarchar(100) NULL,
    Address1Contact nvarchar(100) NULL, Address1Website nvarchar(100) NULL, Address1PhoneBookPriority int NULL,
    Address1PricePaidPriority int NULL, Address1WAN nvarchar(50) NULL, Address1FormattedName nvarchar(500) NULL
)
GO
-- The deletion record of a patient, kept beside it by the patient tab's update (frmMain.26).
CREATE TABLE PatientDeletion (
    PatientID int NOT NULL PRIMARY KEY,
    FirstName nvarchar(50) NULL, Surname nvarchar(50) NULL, MiddleName nvarchar(50) NULL, NickName nvarchar(50) NULL,
    PreferredName nvarchar(50) NULL, KnownAs nvarchar(50) NULL, Next_of_Kin nvarchar(100) NULL, Emergency_Contact nvarchar(100) NULL,
    Carer nvarchar(100) NULL, ResponsiblePersonFirstName nvarchar(50) NULL, ResponsiblePersonSurname nvarchar(50) NULL,
    ResponsiblePersonPhone nvarchar(30) NULL, ResponsiblePersonMobile nvarchar(30) NULL, ResponsiblePersonEmail nvarchar(100) NULL,
    Street nvarchar(100) NULL, Town nvarchar(50) NULL, County nvarchar(50) NULL, Postcode nvarchar(20) NULL,
    Telephone nvarchar(30) NULL, Mobile nvarchar(30) NULL, Pager nvarchar(30) NULL, Email nvarchar(100) NULL,
    Item1 bit NULL, Item2 bit NULL, Item3 bit NULL, Item4 bit NULL, Item5 bit NULL, Item6 bit NULL,
    Item7 bit NULL, Item8 bit NULL, Item9 bit NULL, Item10 bit NULL, Item11 bit NULL, Item12 bit NULL,
    Reason nvarchar(255) NULL, Status nvarchar(50) NULL, NINO nvarchar(20) NULL, RehabDetails nvarchar(max) NULL,
    NHSNo nvarchar(20) NULL, Gender nvarchar(10) NULL, Age nvarchar(10) NULL,
    ItemDate1 datetime NULL, ItemDate2 datetime NULL, ItemDate3 datetime NULL, ItemDate4 datetime NULL, ItemDate5 datetime NULL,
    ItemDate6 datetime NULL, ItemDate7 datetime NULL, ItemDate8 datetime NULL, ItemDate9 datetime NULL, ItemDate10 datetime NULL,
    ItemDate11 datetime NULL, ItemDate12 datetime NULL
)
GO
-- The second address of a patient, kept beside it by the overwrite after a clash (frmMain.27).
CREATE TABLE PatientAddress (
    PatientID int NOT NULL PRIMARY KEY,
    Address2Name nvarchar(100) NULL, Address2Street1 nvarchar(100) NULL, Address2Street2 nvarchar(100) NULL,
    Address2Street3 nvarchar(100) NULL, Address2Street4 nvarchar(100) NULL, Address2City nvarchar(50) NULL,
    Address2State nvarchar(20) NULL, Address2Postcode nvarchar(20) NULL, Address2Country nvarchar(50) NULL,
    Address2Phone1 nvarchar(30) NULL, Address2Phone2 nvarchar(30) NULL, Address2Phone3 nvarchar(30) NULL,
    Address2Fax nvarchar(30) NULL, Address2Mobile nvarchar(30) NULL, Address2ContactName nvarchar(100) NULL,
    Address2IsInPhoneBook nvarchar(10) NULL, Address2Email nvarchar(100) NULL, Address2WAN nvarchar(50) NULL,
    Address2Directions nvarchar(max) NULL, Address2Region nvarchar(50) NULL, Address2Reference nvarchar(100) NULL,
    Address2Notes nvarchar(max) NULL,
    Period1Active bit NULL, Period2Active bit NULL, Period3Active bit NULL, Period4Active bit NULL, Period5Active bit NULL, Period6Active bit NULL,
    Period7Active bit NULL, Period8Active bit NULL, Period9Active bit NULL, Period10Active bit NULL, Period11Active bit NULL, Period12Active bit NULL,
    Note1 nvarchar(max) NULL, Note2 nvarchar(max) NULL, Note3 nvarchar(max) NULL, Note4 nvarchar(max) NULL, Note5 nvarchar(max) NULL, Note6 nvarchar(max) NULL, Note7 nvarchar(max) NULL,
    Period1Amount decimal(18,2) NULL, Period2Amount decimal(18,2) NULL, Period3Amount decimal(18,2) NULL, Period4Amount decimal(18,2) NULL, Period5Amount decimal(18,2) NULL, Period6Amount decimal(18,2) NULL,
    Period7Amount decimal(18,2) NULL, Period8Amount decimal(18,2) NULL, Period9Amount decimal(18,2) NULL, Period10Amount decimal(18,2) NULL, Period11Amount decimal(18,2) NULL, Period12Amount decimal(18,2) NULL
)
GO
-- Patient pick lists read ID, name and phone (column 2 as 10 digits).
CREATE PROCEDURE GetPatients AS
SELECT PatientID, ISNULL(LastName, '') + ', ' + ISNULL(FirstName, ''), ISNULL(HomePhone, Home) FROM Patient WHERE Active = 1 ORDER BY LastName, FirstName;
GO
CREATE PROCEDURE GetPatientIndexesWithDescription AS
SELECT PatientID, LastName + ', ' + FirstName, HomePhone FROM Patient WHERE Active = 1 ORDER BY LastName, FirstName;
GO
CREATE PROCEDURE sp_EMAIL_DDL_Patient AS
SELECT PatientID, LastName + ', ' + FirstName, HomePhone FROM Patient WHERE Email IS NOT NULL AND Email <> '' ORDER BY LastName, FirstName;
GO
CREATE PROCEDURE uspRetrievePatientOptions @Id int = NULL AS
SELECT PatientID, LastName + ', ' + FirstName, HomePhone FROM Patient WHERE @Id IS NULL OR @Id = 0 OR PatientID = @Id ORDER BY LastName, FirstName;
GO
CREATE PROCEDURE procCheckForExistingPatient @FirstName nvarchar(50), @LastName nvarchar(50) AS
SELECT COUNT(*) FROM Patient WHERE FirstName = @FirstName AND LastName = @LastName;
GO
CREATE PROCEDURE sp_CheckDuplicatePatientName @FirstName nvarchar(50), @LastName nvarchar(50) AS
SELECT COUNT(*) FROM Patient WHERE FirstName = @FirstName AND LastName = @LastName;
GO
CREATE PROCEDURE sp_CheckDuplicatePatientNameByItem @FirstName nvarchar(50), @LastName nvarchar(50), @ItemID nvarchar(10) AS
SELECT COUNT(*) FROM Patient WHERE FirstName = @FirstName AND LastName = @LastName AND Gender = @ItemID;
GO
-- frmAddPatientQuick: adds the patient and returns its ID; then runs procUpdatePatientXYPos with the same parameters and @PatientID.
CREATE PROCEDURE procAddToTablePatients @AutoGeneratePatientNumber bit = 0, @PatientNumber nvarchar(20) = NULL,
    @FirstName nvarchar(50), @LastName nvarchar(50), @MI nvarchar(50) = NULL, @Address nvarchar(100) = NULL, @City nvarchar(50) = NULL,
    @State nvarchar(20) = NULL, @ZipCode nvarchar(20) = NULL, @Apt nvarchar(100) = NULL, @HPhone nvarchar(20) = NULL,
    @CPhone nvarchar(20) = NULL, @WPhone nvarchar(20) = NULL, @WPhoneExt nvarchar(10) = NULL, @Email nvarchar(100) = NULL AS
INSERT INTO Patient (PatientNumber, FirstName, LastName, MiddleName, Address1, Address2, City, State, ZipCode,
    HomePhone, CellPhone, WorkPhone, WorkPhoneExt, Email)
VALUES (@PatientNumber, @FirstName, @LastName, @MI, @Address, @Apt, @City, @State, @ZipCode, @HPhone, @CPhone, @WPhone, @WPhoneExt, @Email);
SELECT SCOPE_IDENTITY();
GO
CREATE PROCEDURE procUpdatePatientXYPos @PatientID int, @XPos int = 0, @YPos int = 0, @AutoGeneratePatientNumber bit = 0,
    @PatientNumber nvarchar(20) = NULL, @FirstName nvarchar(50) = NULL, @LastName nvarchar(50) = NULL, @MI nvarchar(50) = NULL,
    @Address nvarchar(100) = NULL, @City nvarchar(50) = NULL, @State nvarchar(20) = NULL, @ZipCode nvarchar(20) = NULL,
    @Apt nvarchar(100) = NULL, @HPhone nvarchar(20) = NULL, @CPhone nvarchar(20) = NULL, @WPhone nvarchar(20) = NULL,
    @WPhoneExt nvarchar(10) = NULL, @Email nvarchar(100) = NULL AS
UPDATE Patient SET XPos = @XPos, YPos = @YPos WHERE PatientID = @PatientID;
GO
CREATE PROCEDURE MGM_PATIENT_ADDRESS_SAVE @PatientId int, @Address nvarchar(255) AS
INSERT INTO PatientAddresses (PatientId, Address) VALUES (@PatientId, @Address);
SELECT 1;
GO
CREATE TABLE PatientAddresses (
    AddressId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PatientId int NOT NULL,
    Address nvarchar(255) NULL
)
GO
-- Patient search lists (frmMain.34): columns 0-6 as read.
CREATE TABLE Patients (
    PatientID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PatientCode nvarchar(20) NULL, PatientSurname nvarchar(50) NULL, PatientOtherNames nvarchar(100) NULL,
    AddressLine1 nvarchar(100) NULL, Province nvarchar(50) NULL, City nvarchar(50) NULL, Phone nvarchar(30) NULL,
    PatientType int NULL
)
GO
-- The patient tab's new-patient save (frmMain.22) writes this name: one patient record with the lists and the quick add.
CREATE SYNONYM tblPatientDetails FOR Patient
GO
CREATE TABLE PatientMaster (
    [identifier] nvarchar(50) NULL, [First Name] nvarchar(50) NULL, [Last Name] nvarchar(50) NULL,
    [Date] datetime NULL, [Patient OK] bit NULL, [Remark Ok] bit NULL
)
GO
-- The patient numbers in use, as GetLastPatientNumber reads them: the highest patient the program stores (0 before the first).
CREATE VIEW tblPatients AS SELECT ISNULL(MAX(PatientID), 0) AS PatientNumber FROM Patient
GO
CREATE TABLE tblTreatment (TreatmentNumber int NULL)
GO
CREATE TABLE tblOrtho (OrthoNumber int NULL)
GO
CREATE PROCEDURE spGetCurrentDBValues @DBID int AS
SELECT * FROM tblPatientDetails WHERE PatientID = @DBID;
GO
-- clsPatient.GetPatientInformation (the mailing address form): the full name at 0, the patient at 1-17, the mailing address at 18-22, the second e-mail at 23.
CREATE PROCEDURE GetPatientInformation @PatientID int AS
SELECT ISNULL(FirstName, '') + ' ' + ISNULL(LastName, ''), FirstName, LastName, MiddleName, Title, Gender, DateOfBirth, PatientNumber,
    Address1, Address2, City, State, ZipCode, HomePhone, CellPhone, WorkPhone, WorkPhoneExt, Email,
    MailingAddress1, MailingAddress2, MailingCity, MailingState, MailingZip, Email2
FROM Patient WHERE PatientID = @PatientID;
GO
CREATE VIEW vPatientEncounterHeaderReport AS
SELECT p.FirstName + ' ' + p.LastName AS FullName, p.Address1 AS PatientAddress,
    p.City + ', ' + p.State + ' ' + p.ZipCode AS CityStateZip, p.PatientNumber, p.HomePhone AS HPhone, p.CellPhone AS CPhone,
    p.WorkPhone AS OPhone, p.WorkPhone AS WPhone, p.Email, p.Gender, p.DateOfBirth,
    DATEDIFF(year, p.DateOfBirth, GETDATE()) - CASE WHEN MONTH(p.DateOfBirth) * 100 + DAY(p.DateOfBirth)
        > MONTH(GETDATE()) * 100 + DAY(GETDATE()) THEN 1 ELSE 0 END AS age, NULL AS Spouse, NULL AS Parent,
    NULL AS PatientRemarks, NULL AS CoPay, NULL AS Deductable, p.PatientID AS PatientId,
    '' AS InsuranceCompany, NULL AS PrimaryGroup, NULL AS PrimaryPolicy
FROM Patient p
GO
CREATE VIEW vTransportationReport AS
SELECT p.FirstName + ' ' + p.LastName AS FullName, p.Address1 AS PatientAddress,
    p.City + ', ' + p.State + ' ' + p.ZipCode AS CityStateZip, p.PatientNumber, p.HomePhone AS HPhone, p.CellPhone AS CPhone,
    p.WorkPhone AS OPhone, p.WorkPhone AS WPhone, a.TransportationAddress, a.TransportationRemarks, a.StartDate, ISNULL(r.Provider, '') AS Provider
FROM Appointments a INNER JOIN Patient p ON p.PatientID = a.PatientId LEFT JOIN tblProvidersTemp r ON r.ProviderId = a.ResourceID
WHERE a.Transportation = 1
GO
CREATE VIEW vTodaysApptsAllResourcesReport AS
SELECT a.Subject, a.StartDate, a.EndDate, a.Label, a.Status, ISNULL(r.Provider, '') AS Provider, a.AlertRemarks,
    ISNULL(c.Category, '') AS Category, ISNULL(s.StatusName, '') AS StatusName
FROM Appointments a LEFT JOIN tblProvidersTemp r ON r.ProviderId = a.ResourceID
LEFT JOIN AppointmentCategories c ON a.Label = (SELECT COUNT(*) FROM AppointmentCategories x WHERE x.CategoryID < c.CategoryID)
LEFT JOIN AppointmentStatuses s ON s.StatusID = a.Status
WHERE CAST(a.StartDate AS date) = CAST(GETDATE() AS date)
GO

-- ============================================================ zip codes (SELECT * callers read State at 3, City at 7)
CREATE TABLE CityStateZip (
    ZipCode nvarchar(20) NULL, CityAndState nvarchar(100) NULL, County nvarchar(50) NULL, State nvarchar(20) NULL,
    AreaCode nvarchar(10) NULL, TimeZone nvarchar(10) NULL, Country nvarchar(50) NULL, City nvarchar(50) NULL
)
GO
-- The zip table under its other name (frmMailingAddress): the rows Tools > Zip Codes writes, one store.
CREATE VIEW ZipCodes AS
SELECT ZipCode, CityAndState, County, State, AreaCode, TimeZone, Country, City FROM CityStateZip
GO
CREATE TABLE sSchools (
    School nvarchar(100) NULL, Alphabetical nvarchar(100) NULL, County nvarchar(50) NULL, State nvarchar(20) NULL,
    AreaCode nvarchar(10) NULL, TimeZone nvarchar(10) NULL, Country nvarchar(50) NULL, City nvarchar(50) NULL
)
GO
-- The clients under their other name (frmZipCodes): the patients whose address uses a zip and city.
CREATE VIEW ClientList AS
SELECT PatientID AS ClientID, ZipCode, City FROM Patient
GO
CREATE PROCEDURE procGetCityStateByZipCode @ZipCode nvarchar(20) AS
SELECT * FROM CityStateZip WHERE ZipCode = @ZipCode;
GO
CREATE PROCEDURE usp_Get_City_State_By_ZipCode @Zip nvarchar(20) AS
SELECT * FROM CityStateZip WHERE ZipCode = @Zip;
GO
CREATE PROCEDURE selectid @id nvarchar(20) AS
SELECT * FROM CityStateZip WHERE ZipCode = @id;
GO
CREATE PROCEDURE duplicateid @id nvarchar(20) AS
SELECT COUNT(*) FROM CityStateZip WHERE ZipCode = @id;
GO
CREATE PROCEDURE sel_plat_Provider_locations_spe @zipcode nvarchar(20) AS
SELECT * FROM CityStateZip WHERE ZipCode = @zipcode;
GO
CREATE PROCEDURE Query_Insurance_Maintenance @Param1 nvarchar(20) AS
SELECT * FROM CityStateZip WHERE ZipCode = @Param1;
GO

-- ============================================================ providers and resources
CREATE TABLE Resources (
    Resource_ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Location_ID int NULL, Name nvarchar(100) NULL, Disabled bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE providers (
    ProviderID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Resource_ID int NULL, Location_ID int NULL, Provider nvarchar(100) NULL, Address nvarchar(100) NULL,
    City nvarchar(50) NULL, State nvarchar(20) NULL, Payer nvarchar(100) NULL, Payor nvarchar(100) NULL,
    PayerName nvarchar(100) NULL, Casenum1 nvarchar(50) NULL, Casenum2 nvarchar(50) NULL, Casenum3 nvarchar(50) NULL,
    Casenum4 nvarchar(50) NULL, NPI nvarchar(20) NULL, ProviderScopeListID int NULL, UserID int NULL,
    Color int NULL, Disabled bit NOT NULL DEFAULT 0,
    LocationNA bit NOT NULL DEFAULT 0, AcceptsAssignment nvarchar(20) NOT NULL DEFAULT '', License nvarchar(50) NOT NULL DEFAULT '',
    ProviderType nvarchar(20) NOT NULL DEFAULT '', FLBC bit NOT NULL DEFAULT 0, Termed bit NOT NULL DEFAULT 0, [Group] bit NOT NULL DEFAULT 0,
    Direct bit NOT NULL DEFAULT 0, POS bit NOT NULL DEFAULT 0, Other bit NOT NULL DEFAULT 0, SNF bit NOT NULL DEFAULT 0,
    MediCal bit NOT NULL DEFAULT 0, Tricare bit NOT NULL DEFAULT 0, HMO bit NOT NULL DEFAULT 0, Medicare bit NOT NULL DEFAULT 0,
    CarvedOut bit NOT NULL DEFAULT 0, PPO bit NOT NULL DEFAULT 0, Misc bit NOT NULL DEFAULT 0,
    TaxonomyCode nvarchar(20) NOT NULL DEFAULT '', [Level] nvarchar(20) NOT NULL DEFAULT '', ModifierNum nvarchar(20) NOT NULL DEFAULT '',
    Phone nvarchar(30) NOT NULL DEFAULT '', Fax nvarchar(30) NOT NULL DEFAULT '', Mobile nvarchar(30) NOT NULL DEFAULT '',
    LastID nvarchar(50) NOT NULL DEFAULT '', LastName nvarchar(100) NOT NULL DEFAULT '', LastFirm nvarchar(100) NOT NULL DEFAULT '',
    LastPhone nvarchar(30) NOT NULL DEFAULT '', LastAddress1 nvarchar(100) NOT NULL DEFAULT '', LastAddress2 nvarchar(100) NOT NULL DEFAULT '',
    Contact nvarchar(100) NOT NULL DEFAULT '', ContactNo nvarchar(30) NOT NULL DEFAULT '', Email nvarchar(100) NOT NULL DEFAULT '',
    Website nvarchar(100) NOT NULL DEFAULT '', TaxID nvarchar(20) NOT NULL DEFAULT '', MedicareID nvarchar(20) NOT NULL DEFAULT '',
    MediCalID nvarchar(20) NOT NULL DEFAULT '', UPIN nvarchar(20) NOT NULL DEFAULT '', BillName nvarchar(100) NOT NULL DEFAULT '',
    BillAddress nvarchar(100) NOT NULL DEFAULT '', BillCityStZip nvarchar(100) NOT NULL DEFAULT '', BillPhone nvarchar(30) NOT NULL DEFAULT '',
    BillFax nvarchar(30) NOT NULL DEFAULT '', OfficeHours nvarchar(100) NOT NULL DEFAULT '', ContactPhone nvarchar(30) NOT NULL DEFAULT '',
    ContactEmail nvarchar(100) NOT NULL DEFAULT '', Comments nvarchar(max) NOT NULL DEFAULT '', Specialty nvarchar(100) NOT NULL DEFAULT '',
    ProviderName nvarchar(100) NULL, ProviderSurname nvarchar(100) NULL, ProviderInitials nvarchar(10) NULL, ProviderTitle nvarchar(20) NULL,
    idnumber nvarchar(20) NULL, SANumber nvarchar(20) NULL, BadDebt nvarchar(50) NULL, physicaladdress nvarchar(100) NULL,
    physicaladdress2 nvarchar(100) NULL, AllowWebDisplay bit NOT NULL DEFAULT 0, BCentity nvarchar(20) NULL,
    NoAuth bit NOT NULL DEFAULT 0, Sim bit NOT NULL DEFAULT 0, internal bit NOT NULL DEFAULT 0, WCA bit NOT NULL DEFAULT 0,
    assisted bit NOT NULL DEFAULT 0, assmain bit NOT NULL DEFAULT 0, facisunknown bit NOT NULL DEFAULT 0, Headoffice bit NOT NULL DEFAULT 0,
    OpcAdmin bit NOT NULL DEFAULT 0, GPNotContract bit NOT NULL DEFAULT 0, Emergency bit NOT NULL DEFAULT 0, Resus bit NOT NULL DEFAULT 0,
    Walk bit NOT NULL DEFAULT 0, Sterile bit NOT NULL DEFAULT 0, Description nvarchar(max) NULL, Important nvarchar(max) NULL,
    ActiveComments nvarchar(max) NULL, Transactional nvarchar(max) NULL, Contacts nvarchar(max) NULL, OpcComments nvarchar(max) NULL,
    NursingComments nvarchar(max) NULL, AccountsComments nvarchar(max) NULL, ConsComments nvarchar(max) NULL,
    Value10 decimal(18,2) NULL, Value11 decimal(18,2) NULL, Value12 decimal(18,2) NULL, Value13 decimal(18,2) NULL,
    Value14 decimal(18,2) NULL, Value15 decimal(18,2) NULL, Value16 decimal(18,2) NULL, Value17 decimal(18,2) NULL,
    Value18 decimal(18,2) NULL, Value19 decimal(18,2) NULL, Value20 decimal(18,2) NULL, Value21 decimal(18,2) NULL,
    Value22 decimal(18,2) NULL, Value23 decimal(18,2) NULL, Value24 decimal(18,2) NULL, Value25 decimal(18,2) NULL,
    Value26 decimal(18,2) NULL, Value27 decimal(18,2) NULL, Value28 decimal(18,2) NULL
)
GO
-- The calendar's doctors (Appointments.ResourceID, their tblProvidersTemp rows) as the reminder call list reads them.
CREATE VIEW DOCTORS AS
SELECT (SELECT MIN(p.ProviderID) FROM providers p WHERE p.Provider = t.Provider) AS DoctorId, t.Provider AS DoctorsShortName,
    (SELECT MAX(p.ProviderTitle) FROM providers p WHERE p.Provider = t.Provider) AS TITLE, t.ProviderId AS Dorder
FROM tblProvidersTemp t WHERE t.Provider <> ''
GO
-- Combo lists of providers and their scopes: key, text.
CREATE PROCEDURE spDALVIRENGetProviderList AS
SELECT ProviderID, Provider FROM providers ORDER BY Provider;
GO
CREATE PROCEDURE procGetProviders @user_id int = NULL AS
SELECT ProviderID, Provider FROM providers WHERE @user_id IS NULL OR UserID = @user_id ORDER BY Provider;
GO
CREATE TABLE ProviderScopeList (
    ProviderScopeListID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ScopeName nvarchar(100) NOT NULL
)
GO
CREATE PROCEDURE ProviderScopeList_sp @user_id int = NULL AS
SELECT ProviderScopeListID, ScopeName FROM ProviderScopeList ORDER BY ScopeName;
GO
CREATE PROCEDURE _WEB_SEL_Provider_Check @Provider nvarchar(100) AS
SELECT COUNT(*) FROM providers WHERE Provider = @Provider;
GO
CREATE PROCEDURE _WEB_SEL_ProviderInfo @ProvID int AS
SELECT * FROM providers WHERE ProviderID = @ProvID;
GO
CREATE PROCEDURE SEL_Plat_CHECK_existing_PROVIDER_spi @providername nvarchar(100), @ProviderScopeListID int AS
SELECT COUNT(*) FROM providers WHERE Provider = @providername AND ProviderScopeListID = @ProviderScopeListID;
GO
CREATE PROCEDURE spDALVIRENGetProviderDetails @piProviderID int AS
SELECT * FROM providers WHERE ProviderID = @piProviderID;
GO
CREATE TABLE DALVIRENSysProviderLocations (
    ProviderID int NOT NULL,
    ProviderLocationID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LocationID int NOT NULL
)
GO
CREATE PROCEDURE spDALVIRENGetProvLocs @piProviderID int AS
SELECT ProviderID, ProviderLocationID, LocationID FROM DALVIRENSysProviderLocations WHERE ProviderID = @piProviderID;
GO
CREATE PROCEDURE spIS_GetLocationList AS
SELECT LocationID, Name FROM Locations ORDER BY Name;
GO
CREATE PROCEDURE cp_provider_create @userid int AS
INSERT INTO providers (UserID, Provider) SELECT UserId, FirstName + ' ' + LastName FROM tblUser WHERE UserId = @userid;
INSERT INTO ClinicInfo (ProviderID) SELECT ProviderID FROM providers WHERE UserID = @userid
    AND ProviderID NOT IN (SELECT ProviderID FROM ClinicInfo);
GO
CREATE PROCEDURE cp_provider_delete @userid int, @prov nvarchar(255) = NULL AS
DELETE FROM providers WHERE UserID = @userid;
SELECT @userid;
GO
CREATE TABLE tOrganization (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LocationID int NULL, ScopeID int NULL, ScopeName nvarchar(100) NULL, Color int NULL, Ordinal int NULL
)
GO
CREATE PROCEDURE selProviderColor @LocationID int AS
SELECT ID, Color, Ordinal, ScopeName FROM tOrganization WHERE LocationID = @LocationID ORDER BY Ordinal;
GO
CREATE TABLE Resource_details (
    ResourceID int NOT NULL PRIMARY KEY,
    email1 nvarchar(100) NULL
)
GO
-- The doctors per location, as the Providers form writes them for the calendar (tblProvidersTemp, ScheduleID the location).
CREATE VIEW tblresoursename AS
SELECT MIN(ProviderId) AS resid, Provider AS resourcename, ScheduleID AS location_id FROM tblProvidersTemp
WHERE Provider <> '' GROUP BY Provider, ScheduleID
GO
CREATE TABLE tblResource (
    ResourceId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ResourceName nvarchar(100) NULL
)
GO
CREATE TABLE VGroup (
    VGroupId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    VGroupName nvarchar(100) NULL
)
GO
CREATE PROCEDURE sprocLicenseGetLocationDescriptions AS
SELECT VGroupId, VGroupName FROM VGroup ORDER BY VGroupName;
GO
CREATE PROCEDURE sprocLicenseGetResourceNames AS
SELECT ResourceId, ResourceName FROM tblResource ORDER BY ResourceName;
GO
-- The activation code last entered (frmActivateSoftware sends the name alone, so @CodeData has a default).
CREATE TABLE tblGroup (CodeData nvarchar(max) NULL, UpdatedDate datetime NULL)
GO
CREATE PROCEDURE sprocTblGroupUpdate @CodeData nvarchar(max) = NULL AS
DELETE FROM tblGroup;
INSERT INTO tblGroup (CodeData, UpdatedDate) VALUES (@CodeData, GETDATE());
GO
-- A provider's clinic information (frmUsers: read by procGetClinicInfo, saved as UPDATE ClinicInfo ... WHERE ProviderID = id).
CREATE TABLE ClinicInfo (
    ProviderID int NOT NULL PRIMARY KEY,
    NPI nvarchar(20) NOT NULL DEFAULT '', CAQHLoginID nvarchar(50) NOT NULL DEFAULT '', MedLicenseExp nvarchar(20) NOT NULL DEFAULT '',
    CAQHExp nvarchar(20) NOT NULL DEFAULT '', MedLicense nvarchar(50) NOT NULL DEFAULT '', Taxonomy nvarchar(50) NOT NULL DEFAULT '',
    State nvarchar(20) NOT NULL DEFAULT '', LocName nvarchar(100) NOT NULL DEFAULT '', CAZUtilization nvarchar(50) NOT NULL DEFAULT '',
    ClinicPhone nvarchar(30) NOT NULL DEFAULT '', LocPhone nvarchar(30) NOT NULL DEFAULT '', ClinicFax nvarchar(30) NOT NULL DEFAULT '',
    ClinicAreaCode nvarchar(10) NOT NULL DEFAULT '', ClinicZip nvarchar(20) NOT NULL DEFAULT '', ClinicCity nvarchar(50) NOT NULL DEFAULT '',
    UseLocGrp bit NOT NULL DEFAULT 0, ClinicName nvarchar(100) NOT NULL DEFAULT '', ClinicAddress1 nvarchar(100) NOT NULL DEFAULT ''
)
GO
CREATE PROCEDURE procGetClinicInfo @ClinicID int AS
SELECT * FROM ClinicInfo WHERE ProviderID = @ClinicID;
GO

-- ============================================================ referring providers and insurance
CREATE TABLE tblReferringProvider (
    ReferringProviderID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UniqueReferringProvID nvarchar(50) NULL, ReferringProvFName nvarchar(50) NULL, ReferringProvMName nvarchar(50) NULL,
    ReferringProvLName nvarchar(50) NULL, ReferringTitle nvarchar(20) NULL, ReferringSignature nvarchar(100) NULL,
    ReferringAddress nvarchar(100) NULL, ReferringAddress2 nvarchar(100) NULL, ReferringState nvarchar(20) NULL,
    ReferringOtherAddress nvarchar(100) NULL, ReferringEmail nvarchar(100) NULL, ReferringNPI nvarchar(20) NULL,
    ReferringHomePhone nvarchar(30) NULL, ReferringMobilePhone nvarchar(30) NULL, ReferringOfficePhone nvarchar(30) NULL,
    ReferringFax nvarchar(30) NULL, ReferringActive bit NULL,
    ReferringZipCode nvarchar(20) NULL, ReferringCity nvarchar(50) NULL, ReferringPager nvarchar(30) NULL, ReferringDEA nvarchar(20) NULL
)
GO
-- The number of referring providers of the name (first and last, as the lists show it) that frmReferringProvider saves.
CREATE PROCEDURE spCheckRefProvName @ReferringProvFName nvarchar(50) AS
SELECT COUNT(*) FROM tblReferringProvider WHERE LTRIM(ISNULL(ReferringProvFName, '') + ' ' + ISNULL(ReferringProvLName, '')) = @ReferringProvFName;
GO
-- The referring provider lists (FillComboBox "Referring Provider"): ID and name.
CREATE PROCEDURE Referring_Provider_S @user_id int = 0 AS
SELECT ReferringProviderID, LTRIM(ISNULL(ReferringProvFName, '') + ' ' + ISNULL(ReferringProvLName, '')) FROM tblReferringProvider ORDER BY ReferringProvLName, ReferringProvFName;
GO
-- The referring providers as frmReferringProvider's pick reads them: the rows its save writes (tblReferringProvider), one store.
CREATE VIEW ReferringProviders AS
SELECT ReferringProviderID AS ResourceNumber,
    LTRIM(ISNULL(ReferringProvFName, '') + ' ' + ISNULL(ReferringProvLName, '')) AS ReferringProviderName,
    ISNULL(ReferringSignature, '') AS Credentials, ISNULL(ReferringTitle, '') AS Title, ISNULL(ReferringActive, 1) AS Active,
    ISNULL(ReferringZipCode, '') AS ZipCode, ISNULL(ReferringCity, '') AS City, ISNULL(ReferringState, '') AS State, ISNULL(ReferringEmail, '') AS EmailAddress,
    ISNULL(ReferringHomePhone, '') AS OtherPhone, ISNULL(ReferringPager, '') AS Pager, ISNULL(ReferringMobilePhone, '') AS CellPhone,
    ISNULL(ReferringAddress, '') AS Address1, ISNULL(ReferringAddress2, '') AS Address2, ISNULL(ReferringFax, '') AS Fax,
    ISNULL(ReferringOfficePhone, '') AS WorkPhone, ISNULL(ReferringNPI, '') AS NPI, ISNULL(ReferringDEA, '') AS DEA
FROM tblReferringProvider
GO
CREATE PROCEDURE GetReferringProviders @pResourceNumber int AS
SELECT * FROM ReferringProviders WHERE ResourceNumber = @pResourceNumber;
GO
-- The stored row, beside the edited one in frmReferringProvider's list of changes.
CREATE PROCEDURE spGetHistoryReferringProviders @RefPrvID int AS
SELECT * FROM ReferringProviders WHERE ResourceNumber = @RefPrvID;
GO
CREATE PROCEDURE spLKUP_REFERRINGPROVIDER @REFERRINGPROVIDERNAME nvarchar(100) AS
SELECT * FROM CityStateZip WHERE ZipCode IN (SELECT ZipCode FROM ReferringProviders WHERE ReferringProviderName LIKE @REFERRINGPROVIDERNAME + '%');
GO
CREATE PROCEDURE spINSERT_AdditionalReferringPhys @ADDREFPROVCHECK int AS
INSERT INTO tblReferringProvider (ReferringActive) VALUES (@ADDREFPROVCHECK);
SELECT SCOPE_IDENTITY();
GO
CREATE TABLE Referring_Providers (
    ReferringProviderID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ProviderCode nvarchar(20) NULL, ProviderName nvarchar(100) NULL, AddressLine1 nvarchar(100) NULL,
    Province nvarchar(50) NULL, City nvarchar(50) NULL, Phone nvarchar(30) NULL
)
GO
CREATE TABLE Insurance_Companies (
    InsuranceCompanyID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CompanyCode nvarchar(20) NULL, CompanyName nvarchar(100) NULL, AddressLine1 nvarchar(100) NULL,
    Province nvarchar(50) NULL, City nvarchar(50) NULL, Phone nvarchar(30) NULL, InsClinicID int NULL
)
GO
CREATE TABLE InsClinicStreetAddress (
    CompanyID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CompanyCode nvarchar(20) NULL, CompanyName nvarchar(100) NULL, [Desc] nvarchar(255) NULL
)
GO
CREATE TABLE Insurance_Maintenance (
    InsID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Insurance_Company_Name nvarchar(100) NULL,
    IC nvarchar(100) NULL, ICemail nvarchar(100) NULL, ICpanel_ID nvarchar(50) NULL, ICpanel bit NOT NULL DEFAULT 0,
    ICaccountno nvarchar(50) NULL, ICIcCode nvarchar(20) NULL, ICcode nvarchar(20) NULL, ICacode nvarchar(20) NULL,
    ICsalestel1 nvarchar(30) NULL, ICtel1 nvarchar(30) NULL, ICstafftel1 nvarchar(30) NULL, ICpic1 nvarchar(100) NULL,
    ICfax1 nvarchar(30) NULL, ICmtel1 nvarchar(30) NULL, ICadd1 nvarchar(100) NULL, ICadd4 nvarchar(100) NULL
)
GO
CREATE PROCEDURE jmICBR @InsID int AS
SELECT * FROM Insurance_Maintenance WHERE InsID = @InsID;
GO
-- frmInsuranceCompany's saved insurance company row (the name is in column tblInsuranceCo); its columns in table order.
CREATE TABLE tblInsuranceCo (
    [key] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    active bit NOT NULL DEFAULT 1, tblInsuranceCo nvarchar(100) NULL, insco_address1 nvarchar(100) NULL,
    insco_address2 nvarchar(100) NULL, insco_attention nvarchar(100) NULL, insco_city nvarchar(50) NULL,
    insco_state nvarchar(20) NULL, insco_zip nvarchar(20) NULL, insco_phone nvarchar(30) NULL, insco_fax nvarchar(30) NULL,
    insco_website nvarchar(100) NULL, insco_email nvarchar(100) NULL, edi_indicator nvarchar(20) NULL,
    eligibility_number nvarchar(50) NULL, insco_comment nvarchar(max) NULL, insco_payer_id nvarchar(50) NULL
)
GO
CREATE PROCEDURE usp_Select_Concurrent_Data @ikey int AS
SELECT * FROM tblInsuranceCo WHERE [key] = @ikey;
GO
-- frmInsuranceCompany's pick list and the patient tab's insurers (A.CommonModule.FillComboBox "tblInsuranceCo").
CREATE PROCEDURE tblInsuranceCo_S @user_id int = NULL AS
SELECT [key], tblInsuranceCo FROM tblInsuranceCo ORDER BY tblInsuranceCo;
GO
CREATE TABLE Insurance_Plan (
    PlanID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    iCompany int NULL, PlanName nvarchar(100) NULL
)
GO
CREATE TABLE Insurance_Class (
    ClassID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    iCompany int NULL, ClassName nvarchar(100) NULL
)
GO
CREATE PROCEDURE paramInsPlan @iCompany int AS
SELECT COUNT(*) FROM Insurance_Plan WHERE iCompany = @iCompany;
GO
CREATE TABLE tblCompany (
    CompanyId tinyint NOT NULL PRIMARY KEY,
    CompanyName varchar(100) NOT NULL DEFAULT '', CompanyAddress varchar(255) NOT NULL DEFAULT '', CompanyCity varchar(50) NOT NULL DEFAULT '',
    CompanyPhone varchar(30) NOT NULL DEFAULT '', CompanyFax varchar(30) NOT NULL DEFAULT '', CompanyEmail varchar(100) NOT NULL DEFAULT ''
)
GO

-- ============================================================ clinical
-- A patient's diagnoses, prescriptions and procedures (activity types 1, 2, 3); frmMain deletes them by their keys.
CREATE TABLE ZItemPtDiagnosis (
    ZSystemID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PatientID int NULL, Diagnosis nvarchar(255) NULL, DiagnosisDate datetime NOT NULL DEFAULT (GETDATE())
)
GO
CREATE TABLE Prescriptions (
    PrescriptionID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PatientID int NULL, Prescription nvarchar(255) NULL, PrescriptionDate datetime NOT NULL DEFAULT (GETDATE())
)
GO
CREATE TABLE Procedures (
    ProcedureID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PatientID int NULL, ProcedureName nvarchar(255) NULL, ProcedureDate datetime NOT NULL DEFAULT (GETDATE())
)
GO
-- Typed datasets dsActivity / dsPrescriptions / dsProcedures: TransId (the key the delete uses), Description, Date.
CREATE PROCEDURE usp_GetPatientActivity @PatientId int, @ActivityType int AS
SELECT ZSystemID AS TransId, Diagnosis AS Description, DiagnosisDate AS [Date] FROM ZItemPtDiagnosis WHERE PatientID = @PatientId AND @ActivityType = 1
UNION ALL SELECT PrescriptionID, Prescription, PrescriptionDate FROM Prescriptions WHERE PatientID = @PatientId AND @ActivityType = 2
UNION ALL SELECT ProcedureID, ProcedureName, ProcedureDate FROM Procedures WHERE PatientID = @PatientId AND @ActivityType = 3
ORDER BY [Date] DESC;
GO
CREATE TABLE CodeValue_Screening (
    CodeValueId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CodeTEXT nvarchar(50) NULL, CodeDESCRIPTION nvarchar(255) NULL, CodeTypeId int NULL
)
GO
CREATE TABLE CodeList_Screening (
    CodeListId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CodeValueId int NULL
)
GO
CREATE PROCEDURE LoadCodes_Screenings @CodeTypeId int AS
SELECT CodeValueId, CodeTEXT + ' - ' + CodeDESCRIPTION FROM CodeValue_Screening WHERE CodeTypeId = @CodeTypeId ORDER BY CodeTEXT;
GO
-- frmDiagnosis offers the codes made through the "Add New..." items (types 1 diagnoses, 2 prescriptions, 3 procedures).
CREATE PROCEDURE spGetCodes_Activity_Version @x_id int AS
SELECT CodeValueId, CodeTEXT + ' - ' + CodeDESCRIPTION FROM CodeValue_Screening WHERE CodeTypeId = @x_id ORDER BY CodeTEXT;
GO
-- frmDiagnosis: allocates code @alternative_id of activity type @track_activity_id to patient @inv_id.
CREATE PROCEDURE spUpdateAllocatedActivities @inv_id int, @track_activity_id int, @alternative_id int, @date_exam datetime AS
IF @track_activity_id = 1
    INSERT INTO ZItemPtDiagnosis (PatientID, Diagnosis, DiagnosisDate) SELECT @inv_id, CodeTEXT + ' - ' + CodeDESCRIPTION, @date_exam FROM CodeValue_Screening WHERE CodeValueId = @alternative_id;
IF @track_activity_id = 2
    INSERT INTO Prescriptions (PatientID, Prescription, PrescriptionDate) SELECT @inv_id, CodeTEXT + ' - ' + CodeDESCRIPTION, @date_exam FROM CodeValue_Screening WHERE CodeValueId = @alternative_id;
IF @track_activity_id = 3
    INSERT INTO Procedures (PatientID, ProcedureName, ProcedureDate) SELECT @inv_id, CodeTEXT + ' - ' + CodeDESCRIPTION, @date_exam FROM CodeValue_Screening WHERE CodeValueId = @alternative_id;
GO
CREATE TABLE patientHeightWeight (
    nID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    nPatientID int NULL, dRecordDate datetime NULL, strHeight nvarchar(20) NULL, strWeight nvarchar(20) NULL
)
GO
-- The latest record: its ID, date, height and weight, as frmMain's height/weight grid shows them.
CREATE PROCEDURE usp_GetLatestHeightWeight @par_intPatietntID int AS
SELECT TOP 1 nID, dRecordDate, strHeight, strWeight FROM patientHeightWeight WHERE nPatientID = @par_intPatietntID ORDER BY dRecordDate DESC;
GO
CREATE TABLE pnrpvs (
    pnrpvsid int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    pnrsid int NULL, createddate datetime NULL, status int NULL,
    changedorig nvarchar(255) NULL, changednew nvarchar(255) NULL, changedprompt nvarchar(255) NULL
)
GO
-- Vitals as frmMain shows the latest: ID, date, time text, blood pressure, heart rate.
CREATE PROCEDURE prgetVitals @patid int AS
SELECT pnrpvsid, createddate, CONVERT(varchar(8), createddate, 108), changedorig, changednew
FROM pnrpvs WHERE pnrsid = @patid AND status = 1 ORDER BY createddate DESC;
GO
CREATE TABLE ClientLabs (
    ClientLabId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LabId int NULL, LabLocationId int NULL, LabDescription nvarchar(255) NULL, LabDateOrdered datetime NULL,
    LabDatePerformed datetime NULL, LabDateResultsRecieved datetime NULL, LabResults nvarchar(max) NULL, PatientId int NULL
)
GO
CREATE PROCEDURE usp_GetPatientLabs @par_intPatietntID int AS
SELECT c.ClientLabId AS LbID, c.LabDateOrdered AS Meta_LastDateSaved, NULL AS Meta_LastUser, t.LabType AS Lab_Name,
    c.LabDescription AS TestLink, NULL AS Learn_More, c.LabDateResultsRecieved AS Date_Results_Saved, c.LabResults AS Lab_Result
FROM ClientLabs c LEFT JOIN tblLabTypes t ON t.LabTypeID = c.LabId WHERE c.PatientId = @par_intPatietntID
    AND NOT EXISTS (SELECT 1 FROM Rels r WHERE r.idx = c.ClientLabId AND r.deleted = 1);
GO
CREATE TABLE Rels (
    idx int NOT NULL PRIMARY KEY, -- the lab's ClientLabId: frmAddLab adds one per new lab
    deleted bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE LabLocations (
    LabLocationID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LabLocation nvarchar(100) NULL, LabLocationAddress1 nvarchar(100) NULL, LabLocationAddress2 nvarchar(100) NULL,
    LabLocationState nvarchar(20) NULL, LabLocationCity nvarchar(50) NULL, ZipCode nvarchar(20) NULL,
    LabLocationPhone nvarchar(30) NULL, LabLocationPhone2 nvarchar(30) NULL, LabLocationContact nvarchar(100) NULL,
    LabLocationExt1 nvarchar(10) NULL, LabLocationExt2 nvarchar(10) NULL, LabLocationRemarks nvarchar(max) NULL, Active bit NOT NULL DEFAULT 1
)
GO
-- frmLabLocation: adds a lab location and returns its ID.
CREATE PROCEDURE Create_LabLocationInfo @LabLocation nvarchar(100), @Address1 nvarchar(100) = NULL, @Address2 nvarchar(100) = NULL,
    @City nvarchar(50) = NULL, @State nvarchar(20) = NULL, @ZipCode nvarchar(20) = NULL, @Phone nvarchar(30) = NULL,
    @Phone2 nvarchar(30) = NULL, @Ext1 nvarchar(10) = NULL, @Ext2 nvarchar(10) = NULL, @Active bit = 1,
    @Contacts nvarchar(100) = NULL, @Remarks nvarchar(max) = NULL AS
INSERT INTO LabLocations (LabLocation, LabLocationAddress1, LabLocationAddress2, LabLocationCity, LabLocationState, ZipCode,
    LabLocationPhone, LabLocationPhone2, LabLocationExt1, LabLocationExt2, Active, LabLocationContact, LabLocationRemarks)
VALUES (@LabLocation, @Address1, @Address2, @City, @State, @ZipCode, @Phone, @Phone2, @Ext1, @Ext2, @Active, @Contacts, @Remarks);
SELECT SCOPE_IDENTITY();
GO
CREATE PROCEDURE usp_Get_LabLocation_Information_By_LabLocation_or_LabID @LabLocationID int AS
SELECT * FROM LabLocations WHERE LabLocationID = @LabLocationID;
GO
CREATE TABLE tblLabTypes (
    LabTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LabType nvarchar(100) NULL, Remarks nvarchar(255) NULL
)
GO
CREATE PROCEDURE Modalities_Get_Info @LabTypeID int AS
SELECT LabTypeID, LabType, Remarks FROM tblLabTypes WHERE LabTypeID = @LabTypeID;
GO
CREATE PROCEDURE Modalities_Get_By_Name @LabTypeName nvarchar(100), @LabTypeID int AS
SELECT COUNT(*) FROM tblLabTypes WHERE LabType = @LabTypeName AND LabTypeID <> @LabTypeID;
GO
CREATE TABLE PatientsNotesLegacy (
    NoteId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    NoteDate datetime NULL DEFAULT (GETDATE()),
    PatientId int NULL,
    Note nvarchar(max) NULL
)
GO
CREATE PROCEDURE uspRetrieveLegacyNotes @Id int AS
SELECT NoteId, NoteDate, PatientId, Note FROM PatientsNotesLegacy WHERE PatientId = @Id ORDER BY NoteDate DESC;
GO
CREATE PROCEDURE AddPatientsNotesLegacy @PatientId int, @Note nvarchar(max) AS
INSERT INTO PatientsNotesLegacy (PatientId, Note) VALUES (@PatientId, @Note);
GO
CREATE PROCEDURE UpdatePatientsNotesLegacy @NoteId int, @Note nvarchar(max) AS
UPDATE PatientsNotesLegacy SET Note = @Note WHERE NoteId = @NoteId;
GO
CREATE TABLE tbl_estimate (
    estimate_id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    patient_id int NULL
)
GO
CREATE TABLE Teeth (
    [Teeth] nvarchar(20) NULL, [Set] nvarchar(20) NULL, [Codes] nvarchar(255) NULL, [Date] datetime NULL
)
GO

-- ============================================================ treatment plans
CREATE TABLE TreatmentPlanName (TreatmentPlanNameID int IDENTITY(1,1) NOT NULL PRIMARY KEY, ColumnName nvarchar(100) NULL)
GO
CREATE TABLE Duration (DurationID int IDENTITY(1,1) NOT NULL PRIMARY KEY, ColumnName nvarchar(100) NULL)
GO
CREATE TABLE Frequency (FrequencyID int IDENTITY(1,1) NOT NULL PRIMARY KEY, ColumnName nvarchar(100) NULL)
GO
CREATE TABLE Dosage (DosageID int IDENTITY(1,1) NOT NULL PRIMARY KEY, ColumnName nvarchar(100) NULL)
GO
CREATE TABLE TreatmentType (TreatmentTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY, ColumnName nvarchar(100) NULL)
GO
CREATE TABLE TPLGroup (GroupID int IDENTITY(1,1) NOT NULL PRIMARY KEY, ColumnName nvarchar(100) NULL)
GO
-- frmTreatmentPlanDelete: removes the entry of that text from one treatment plan pick list.
CREATE PROCEDURE sp_DeletePlanName @RecordID nvarchar(100) = NULL AS
DELETE FROM TreatmentPlanName WHERE ColumnName = @RecordID;
GO
CREATE PROCEDURE sp_DeletePlanGroup @RecordID nvarchar(100) AS
DELETE FROM TPLGroup WHERE ColumnName = @RecordID;
GO
CREATE PROCEDURE sp_DeletePlanType @RecordID nvarchar(100) AS
DELETE FROM TreatmentType WHERE ColumnName = @RecordID;
GO
CREATE PROCEDURE sp_DeletePlanDos @RecordID nvarchar(100) AS
DELETE FROM Dosage WHERE ColumnName = @RecordID;
GO
CREATE PROCEDURE sp_DeletePlanFreq @RecordID nvarchar(100) AS
DELETE FROM Frequency WHERE ColumnName = @RecordID;
GO
CREATE PROCEDURE sp_DeletePlanDur @RecordID nvarchar(100) AS
DELETE FROM Duration WHERE ColumnName = @RecordID;
GO
CREATE TABLE tblTreatmentPlanGroups (recGroupsID int IDENTITY(1,1) NOT NULL PRIMARY KEY, Groups nvarchar(100) NULL)
GO
CREATE TABLE tblTreatmentPlanAssessment (recAssessmentID int IDENTITY(1,1) NOT NULL PRIMARY KEY, Assessment nvarchar(255) NULL)
GO
CREATE TABLE tblTreatmentPlanObjectives (recObjectivesID int IDENTITY(1,1) NOT NULL PRIMARY KEY, Objectives nvarchar(255) NULL)
GO
CREATE TABLE tblTreatmentPlanInterventions (recInterventionsID int IDENTITY(1,1) NOT NULL PRIMARY KEY, Intervention nvarchar(255) NULL)
GO
CREATE TABLE tblTreatmentPlanServiceSource (recServiceSourceID int IDENTITY(1,1) NOT NULL PRIMARY KEY, ServiceSource nvarchar(255) NULL)
GO
CREATE TABLE tblTreatmentPlanTitles (recTitleID int IDENTITY(1,1) NOT NULL PRIMARY KEY, Title nvarchar(255) NULL)
GO
CREATE TABLE tblTreatmentPlans (
    recTreatmentPlanID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    recPracticeID int NULL, recItemNo int NULL, recReferenceNo nvarchar(50) NULL, recTitle nvarchar(255) NULL, recDate datetime NULL,
    recTreatingMember nvarchar(100) NULL, recComment nvarchar(max) NULL, recCommentby nvarchar(100) NULL, recItemDate datetime NULL,
    recGroup nvarchar(100) NULL, recAssessment nvarchar(255) NULL, recInterventionPlan nvarchar(255) NULL,
    recServiceSource nvarchar(255) NULL, recSessionNumber int NULL, recICDCode nvarchar(20) NULL
)
GO
CREATE TABLE Notes (
    NoteID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Pman_table nvarchar(50) NULL, Record nvarchar(100) NULL, ToothNumb nvarchar(10) NULL, Sequence int NULL, [Date] nvarchar(30) NULL,
    Type_ nvarchar(50) NULL, TxProviders nvarchar(100) NULL, TxPt nvarchar(100) NULL, Condition nvarchar(255) NULL,
    Tx nvarchar(255) NULL, Notes_ nvarchar(max) NULL, DateCreated datetime NULL DEFAULT (GETDATE())
)
GO

-- ============================================================ documents and images
CREATE TABLE ImagesCategory (
    ImagesCategoryId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ImagesCategoryName nvarchar(100) NULL
)
GO
CREATE TABLE Images (
    ImagesId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PatientId int NULL, ImagesCategoryId int NULL, ImagesRemarks nvarchar(255) NULL, ScanDate datetime NULL,
    ScannedBy nvarchar(50) NULL, ImagesPath nvarchar(255) NULL, ImagesName nvarchar(255) NULL
)
GO
-- frmScanDocs: the scanned document's file, filed under a patient and category.
CREATE PROCEDURE AddImagePath @PatientID int, @DepartmentID int, @Description nvarchar(255), @EnteredBy nvarchar(50),
    @PathName nvarchar(255), @DocumentDescription nvarchar(255) AS
INSERT INTO Images (PatientId, ImagesCategoryId, ImagesRemarks, ScanDate, ScannedBy, ImagesPath, ImagesName)
VALUES (@PatientID, @DepartmentID, @Description, GETDATE(), @EnteredBy, @PathName, @DocumentDescription);
GO
CREATE PROCEDURE GetScanningCategory AS
SELECT ImagesCategoryId, ImagesCategoryName FROM ImagesCategory ORDER BY ImagesCategoryName;
GO
CREATE TABLE DocumentImages (
    DocumentImageID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ImageCategory nvarchar(100) NULL
)
GO
-- The image categories are one store, ImagesCategory, which the scan form lists (GetScanningCategory).
-- Images > Add category writes ProgramOptions.ImageCategories: each value written is a new category.
CREATE TRIGGER trgImageCategoryAdded ON ProgramOptions AFTER UPDATE AS
IF UPDATE(ImageCategories)
INSERT INTO ImagesCategory (ImagesCategoryName) SELECT ImageCategories FROM inserted WHERE ImageCategories <> ''
GO
-- Images > Delete category lists and deletes the categories as MetaData rows of key '23'.
CREATE VIEW MetaData AS
SELECT ImagesCategoryId AS MetaDataID, ImagesCategoryName AS MetaData, '23' AS ukey FROM ImagesCategory
GO
CREATE TRIGGER trgImageCategoryDeleted ON MetaData INSTEAD OF DELETE AS
DELETE FROM ImagesCategory WHERE ImagesCategoryId IN (SELECT MetaDataID FROM deleted)
GO
-- frmViewer: the patient's filed documents by category; column 5 is the file under the images path.
CREATE PROCEDURE sp_get_tree_parent_nodes_categories @category_type_id int AS
SELECT i.ImagesId, NULL, i.ImagesRemarks, i.ScanDate, ISNULL(i.ImagesName, ''), i.ImagesPath, i.ImagesRemarks, c.ImagesCategoryName
FROM Images i JOIN ImagesCategory c ON c.ImagesCategoryId = i.ImagesCategoryId WHERE i.PatientId = @category_type_id
ORDER BY c.ImagesCategoryName, i.ImagesId;
GO
CREATE TABLE SMT_PDF_PRINT_CONTROL (
    PDF_Author nvarchar(100) NULL, PDF_Creator nvarchar(100) NULL, PDF_Producer nvarchar(100) NULL,
    PDF_Title nvarchar(255) NULL, PDF_Subject nvarchar(255) NULL
)
GO
-- Its one row: frmPDFProperties updates it, frmScanDocs writes it into each PDF (empty author, title, subject: the practice's or document's own).
INSERT INTO SMT_PDF_PRINT_CONTROL (PDF_Author, PDF_Creator, PDF_Producer, PDF_Title, PDF_Subject) VALUES ('', 'lorvaNix', 'lorvaNix', '', '')
GO
CREATE TABLE TEMP_FILES (FILE_BASE_NAME nvarchar(255) NULL)
GO

-- ============================================================ e-mail and reminders
CREATE TABLE Email_exclusions (id nvarchar(50) NOT NULL PRIMARY KEY)
GO
CREATE TABLE EmailLog (
    EmailLogID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PracticeActivityID int NULL, ResourceID int NULL, PatientID int NULL, EmailSent nvarchar(10) NULL,
    EmailError nvarchar(max) NULL, EmailAddress nvarchar(100) NULL, SentDate datetime NULL DEFAULT (GETDATE())
)
GO
-- The day @FirstDate's appointments, and those from @ThirdDate to @SecondDate, not yet e-mailed; in frmEmail's column order.
CREATE PROCEDURE spSelEmailAppts @FirstDate datetime, @SecondDate datetime = NULL, @ThirdDate datetime = NULL AS
SELECT ISNULL(p.FirstName, '') + ' ' + ISNULL(p.LastName, '') AS Patient_name, a.StartDate AS [date], p.Email AS email1,
    a.UniqueID AS PracticeActivityID, p.PatientID AS pid, ISNULL(r.Provider, '') AS location, a.ResourceID, p.Email2 AS CC
FROM Appointments a INNER JOIN Patient p ON p.PatientID = a.PatientId LEFT JOIN tblProvidersTemp r ON r.ProviderId = a.ResourceID
WHERE (CAST(a.StartDate AS date) = CAST(@FirstDate AS date) OR a.StartDate BETWEEN @ThirdDate AND @SecondDate)
    AND a.Samedaycheck_Email = 0 AND p.Email <> ''
ORDER BY a.StartDate;
GO
CREATE PROCEDURE spInsEmailLog @practiceactivityid int = NULL, @resourceid int = NULL, @patientid int = NULL,
    @emailsent nvarchar(10) = NULL, @emailerror nvarchar(max) = NULL, @EmailAdd nvarchar(100) = NULL AS
INSERT INTO EmailLog (PracticeActivityID, ResourceID, PatientID, EmailSent, EmailError, EmailAddress)
VALUES (@practiceactivityid, @resourceid, @patientid, @emailsent, @emailerror, @EmailAdd);
GO
CREATE PROCEDURE spUpdateSamedaycheck_Email @practiceactivityid int AS
UPDATE Appointments SET Samedaycheck_Email = 1 WHERE UniqueID = @practiceactivityid;
GO
CREATE TABLE tblEmailCampaigns (
    lID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    sCampaignName nvarchar(100) NULL, dtCreatedDate datetime NULL, dtModifiedDate datetime NULL,
    sEmailDescription nvarchar(255) NULL, sEmailMessage nvarchar(max) NULL, sEmailSignature nvarchar(max) NULL, sName nvarchar(max) NULL
)
GO
CREATE TABLE tblEmailCampaignLinks (
    lLinkID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    lCampaignID int NULL, sLinkDescription nvarchar(255) NULL, sLink nvarchar(255) NULL
)
GO
CREATE VIEW vwEmailCampLinks AS
SELECT lCampaignID AS intCampaign_id, sLinkDescription AS strLinkText, sLink AS strFullLink FROM tblEmailCampaignLinks
GO

-- ============================================================ reports and data center
CREATE TABLE tblReports (
    intId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    strReportDescription nvarchar(255) NULL
)
GO
-- frmDataCenter keys the rows by contact_id and reads the e-mail address at column 16.
CREATE VIEW vwDataCenter AS
SELECT p.PatientID AS contact_id, p.PatientNumber, p.FirstName, p.LastName, p.MiddleName, p.Gender, p.DateOfBirth,
    p.Address1, p.Address2, p.City, p.State, p.ZipCode, p.HomePhone, p.CellPhone, p.WorkPhone, a.StartDate, p.Email, a.Subject
FROM Patient p LEFT JOIN Appointments a ON a.PatientId = p.PatientID
GO
CREATE PROCEDURE spDataCenter @Start datetime = NULL, @End datetime = NULL AS
SELECT * FROM vwDataCenter;
GO
CREATE PROCEDURE spDataCenterByDateRange @Start datetime, @End datetime AS
SELECT * FROM vwDataCenter WHERE StartDate BETWEEN @Start AND @End;
GO
CREATE PROCEDURE ReptPatientList @PatientId int = NULL AS
SELECT PatientID, PatientNumber, LastName, FirstName, Address1, City, State, ZipCode, HomePhone FROM Patient
WHERE @PatientId IS NULL OR @PatientId = 0 OR PatientID = @PatientId ORDER BY LastName, FirstName;
GO
-- Admissions the label reports of frmReportDates print, by type ('OV', 'IP', 'AR', 'CNSSDIP', 'Charity', 'Gene').
CREATE TABLE Admissions (
    AdmissionID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Name nvarchar(100) NULL, FullAddress nvarchar(255) NULL, CityStateZip nvarchar(100) NULL,
    AccountNo nvarchar(50) NULL, AdmitDate datetime NULL, AdmitType nvarchar(20) NULL
)
GO
CREATE PROCEDURE rs_Charity @Month int AS
SELECT Name, FullAddress, CityStateZip, AccountNo, AdmitDate FROM Admissions WHERE AdmitType = 'Charity' AND MONTH(AdmitDate) = @Month;
GO
CREATE PROCEDURE rs_Gene @Month int AS
SELECT Name, FullAddress, CityStateZip, AccountNo, AdmitDate FROM Admissions WHERE AdmitType = 'Gene' AND MONTH(AdmitDate) = @Month;
GO
CREATE PROCEDURE rs_Billing @FromDate datetime, @ToDate datetime, @Type nvarchar(20) AS
SELECT Name, FullAddress, CityStateZip, AccountNo, AdmitDate FROM Admissions WHERE AdmitType = @Type AND AdmitDate BETWEEN @FromDate AND @ToDate;
GO
CREATE PROCEDURE rs_Community @FromDate datetime, @ToDate datetime, @Type nvarchar(20) AS
SELECT Name, FullAddress, CityStateZip, AccountNo, AdmitDate FROM Admissions WHERE AdmitType = @Type AND AdmitDate BETWEEN @FromDate AND @ToDate;
GO

-- ============================================================ options, settings, misc
-- Columns in the order LoadFormLayout reads them (2 name, 3 text, 4 visible, 5-8 bounds, 9 tab index).
CREATE TABLE form_details (
    form_detail_id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    form_name nvarchar(100) NOT NULL, control_name nvarchar(100) NOT NULL, control_text nvarchar(255) NULL,
    control_visible int NULL, control_left int NULL, control_top int NULL, control_width int NULL, control_height int NULL,
    control_tab_index int NULL
)
GO
CREATE TABLE License_tbl (
    Password_Code nvarchar(255) NULL, Device_ID nvarchar(255) NULL, Device_ID2 nvarchar(255) NULL, Expire_Date nvarchar(255) NULL
)
GO
CREATE TABLE File_tbl (File_Name nvarchar(255) NULL)
GO
CREATE TABLE tblLicense (HostName nvarchar(100) NULL)
GO
CREATE TABLE client_dtl (clientinstanceid int NULL, status nvarchar(20) NULL)
GO
CREATE TABLE _tblCategory (
    CategoryID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CategoryName nvarchar(100) NULL,
    CategoryPrice nvarchar(20) NULL
)
GO
-- Look-up lists of A.CommonModule: ID and text columns.
CREATE TABLE LookupItems (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ListName nvarchar(50) NOT NULL, Name nvarchar(100) NULL, Code nvarchar(50) NULL, Description nvarchar(100) NULL, user_id int NULL
)
GO
CREATE PROCEDURE BIPAY_TYPE_S @user_id int = NULL AS
SELECT ID, Name, Code, Description FROM LookupItems WHERE ListName = 'BIPAY_TYPE' AND (@user_id IS NULL OR user_id = @user_id);
GO
CREATE PROCEDURE ACC_RECS_TYPE_S @user_id int = NULL AS
SELECT ID, Name, Code, Description FROM LookupItems WHERE ListName = 'ACC_RECS_TYPE' AND (@user_id IS NULL OR user_id = @user_id);
GO
CREATE PROCEDURE SPECIFICATION_S @user_id int = NULL AS
SELECT ID, Name, Code, Description FROM LookupItems WHERE ListName = 'SPECIFICATION' AND (@user_id IS NULL OR user_id = @user_id);
GO
CREATE PROCEDURE SET_PROTOCOL_S @user_id int = NULL AS
SELECT ID, Name, Code, Description FROM LookupItems WHERE ListName = 'SET_PROTOCOL' AND (@user_id IS NULL OR user_id = @user_id);
GO
CREATE PROCEDURE ONT_CITIZENS_S @user_id int = NULL AS
SELECT ID, Name, Code, Description FROM LookupItems WHERE ListName = 'ONT_CITIZENS' AND (@user_id IS NULL OR user_id = @user_id);
GO
CREATE PROCEDURE UNIT_TYPE_S @user_id int = NULL AS
SELECT ID, Name, Code, Description FROM LookupItems WHERE ListName = 'UNIT_TYPE' AND (@user_id IS NULL OR user_id = @user_id);
GO
CREATE PROCEDURE ONT_SERVICE_STATUS_S @user_id int = NULL AS
SELECT ID, Name, Code, Description FROM LookupItems WHERE ListName = 'ONT_SERVICE_STATUS' AND (@user_id IS NULL OR user_id = @user_id);
GO
CREATE PROCEDURE document_types_S @user_id int = NULL AS
SELECT ID, Name, Code, Description FROM LookupItems WHERE ListName = 'document_types' AND (@user_id IS NULL OR user_id = @user_id);
GO
CREATE PROCEDURE prepare_measures_S @user_id int = NULL AS
SELECT ID, Name, Code, Description FROM LookupItems WHERE ListName = 'prepare_measures' AND (@user_id IS NULL OR user_id = @user_id);
GO
CREATE PROCEDURE TENDER_TYPES_S @user_id int = NULL AS
SELECT ID, Name, Code, Description FROM LookupItems WHERE ListName = 'TENDER_TYPES' AND (@user_id IS NULL OR user_id = @user_id);
GO
CREATE PROCEDURE ART_PREPARATIONS_S @user_id int = NULL AS
SELECT ID, Name, Code, Description FROM LookupItems WHERE ListName = 'ART_PREPARATIONS' AND (@user_id IS NULL OR user_id = @user_id);
GO
-- Audit trail (A.c1a5...: FB_AUDIT_INST and its checks).
CREATE TABLE FB_AUDIT (
    AuditID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    A_TaskCat nvarchar(50) NULL, A_IDNumber nvarchar(50) NULL, A_Type nvarchar(50) NULL, A_TypeItemID nvarchar(50) NULL,
    A_LoggedAs nvarchar(100) NULL, MJ_IDNum nvarchar(50) NULL, SEQNO int NULL, A_Date datetime NULL DEFAULT (GETDATE())
)
GO
CREATE PROCEDURE FB_AUDIT_INST @A_TaskCat nvarchar(50), @A_IDNumber nvarchar(50), @A_Type nvarchar(50), @A_TypeItemID nvarchar(50),
    @A_LoggedAs nvarchar(100), @MJ_IDNum nvarchar(50) = NULL, @SEQNO int = NULL AS
INSERT INTO FB_AUDIT (A_TaskCat, A_IDNumber, A_Type, A_TypeItemID, A_LoggedAs, MJ_IDNum, SEQNO)
VALUES (@A_TaskCat, @A_IDNumber, @A_Type, @A_TypeItemID, @A_LoggedAs, @MJ_IDNum, @SEQNO);
GO
CREATE PROCEDURE MJ_Inst_Check @MJ_IDNum nvarchar(50), @SEQNO int AS
SELECT COUNT(*) FROM FB_AUDIT WHERE MJ_IDNum = @MJ_IDNum AND SEQNO = @SEQNO;
GO
CREATE PROCEDURE CATCOMM_HEADER_BodySel @SEQNO int AS
SELECT COUNT(*) FROM FB_AUDIT WHERE SEQNO = @SEQNO AND A_TaskCat = 'CATCOMM';
GO
CREATE PROCEDURE NOD_FIELDS_Tgr @SEQNO int AS
SELECT COUNT(*) FROM FB_AUDIT WHERE SEQNO = @SEQNO AND A_TaskCat = 'NOD';
GO
-- Client check-in / check-out counts (A.Module1).
CREATE TABLE ClientMovements (
    MovementID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    cicoid int NULL, pid int NULL, MACAddress nvarchar(50) NULL, MovementDate datetime NULL DEFAULT (GETDATE()),
    IsOut bit NOT NULL DEFAULT 0, IsCard bit NOT NULL DEFAULT 0, IsKeyClick bit NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE getoutpatientcount @cicoid int AS
SELECT COUNT(*) FROM ClientMovements WHERE cicoid = @cicoid AND IsOut = 1;
GO
CREATE PROCEDURE getoutpatientcrdcount @cicoid int, @pid int AS
SELECT COUNT(*) FROM ClientMovements WHERE cicoid = @cicoid AND pid = @pid AND IsCard = 1;
GO
CREATE PROCEDURE gettodaysmovementcount AS
SELECT COUNT(*) FROM ClientMovements WHERE CAST(MovementDate AS date) = CAST(GETDATE() AS date);
GO
CREATE PROCEDURE gettodayskeyclickcount AS
SELECT COUNT(*) FROM ClientMovements WHERE CAST(MovementDate AS date) = CAST(GETDATE() AS date) AND IsKeyClick = 1;
GO
CREATE PROCEDURE getMACAddresscount @cicoid int AS
SELECT COUNT(DISTINCT MACAddress) FROM ClientMovements WHERE cicoid = @cicoid;
GO
CREATE PROCEDURE getMACAddress @pid int AS
SELECT MACAddress FROM ClientMovements WHERE pid = @pid ORDER BY MovementDate DESC;
GO
-- The practice limits and display settings frmOptions.loadpatlim20 reads (first row only).
CREATE TABLE mod20days (
    PLfromdate datetime NULL, PLtodate datetime NULL, PL2fromdate datetime NULL, PL2todate datetime NULL,
    praclinicname nvarchar(100) NULL, Days nvarchar(7) NOT NULL DEFAULT '0000000', chk20reCare bit NOT NULL DEFAULT 0,
    chk20SHC bit NOT NULL DEFAULT 0, drawmin20 nvarchar(20) NULL, drawmin01_20 bit NOT NULL DEFAULT 0, agechild20 nvarchar(20) NULL,
    drawmin02_20 bit NOT NULL DEFAULT 0, drawinfo20 nvarchar(255) NOT NULL DEFAULT '', drawtype20 nvarchar(20) NULL,
    hctype20 bit NOT NULL DEFAULT 0, limitperhc20 bit NOT NULL DEFAULT 0,
    cc1 int NOT NULL DEFAULT -1, cc2 int NOT NULL DEFAULT -1, cc3 int NOT NULL DEFAULT -1, cc4 int NOT NULL DEFAULT -1,
    cc5 int NOT NULL DEFAULT -1, cc6 int NOT NULL DEFAULT -1, cc7 int NOT NULL DEFAULT -1, cc8 int NOT NULL DEFAULT -1,
    cc9 int NOT NULL DEFAULT -1, cc10 int NOT NULL DEFAULT -1, cc11 int NOT NULL DEFAULT -1, cc12 int NOT NULL DEFAULT -1,
    cc13 int NOT NULL DEFAULT -1, cc14 int NOT NULL DEFAULT -1, cc15 int NOT NULL DEFAULT -1, cc16 int NOT NULL DEFAULT -1,
    pl20scheduleset nvarchar(20) NULL, chkpl220namestart bit NOT NULL DEFAULT 0, rdpl220minute bit NOT NULL DEFAULT 0,
    chkpl220namerange bit NOT NULL DEFAULT 0, pl20stagesplit bit NOT NULL DEFAULT 0, chklisttodrfilter_filter20 nvarchar(50) NULL,
    chkdblclk20stockmgmt bit NOT NULL DEFAULT 0, cblisttodrcurrentdate20 bit NOT NULL DEFAULT 0, chkenablestock20 bit NOT NULL DEFAULT 0,
    chksendstockup20 bit NOT NULL DEFAULT 0, chk20bloodping_bloodtest bit NOT NULL DEFAULT 0, txt20bloodping_remark nvarchar(255) NULL,
    chk20bloodping_blooddraw bit NOT NULL DEFAULT 0, info20_1 nvarchar(255) NULL, info20_2 nvarchar(255) NULL,
    option20 bit NOT NULL DEFAULT 0, info20_3 nvarchar(255) NULL, info20_4 nvarchar(255) NULL, chkexport2xls_num bit NOT NULL DEFAULT 0,
    flag20 nvarchar(10) NULL, chkenable20updater bit NOT NULL DEFAULT 0, dtp20updatestamp datetime NULL, dtp20updatestamp2 datetime NULL,
    chkexport2xls_wi bit NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE getmod20days AS
SELECT * FROM mod20days;
GO
-- The one row of the image options that frmMain's Images menu sets (the scan annotation is read back by usp_CheckProgramOptions).
INSERT INTO ProgramOptions (ImageCategories, ScannerAnnotation) VALUES (NULL, NULL)
GO
-- frmLabTypes: adds a lab type and returns its ID.
CREATE PROCEDURE Modalities_Add_New @LabTypeName nvarchar(100), @Remarks nvarchar(255) AS
INSERT INTO tblLabTypes (LabType, Remarks) VALUES (@LabTypeName, @Remarks);
SELECT SCOPE_IDENTITY();
GO
-- ============================================================ patient import (frmImport): the Patient columns its insert names
ALTER TABLE Patient ADD Nombre1 nvarchar(20) NULL; ALTER TABLE Patient ADD Nombre2 nvarchar(20) NULL; ALTER TABLE Patient ADD inicial nvarchar(1) NULL;
ALTER TABLE Patient ADD ssid nvarchar(50) NULL; ALTER TABLE Patient ADD telefono nvarchar(30) NULL;
ALTER TABLE Patient ADD SSex nvarchar(2) NULL; ALTER TABLE Patient ADD sBirth nvarchar(10) NULL; ALTER TABLE Patient ADD sAddress1 nvarchar(100) NULL;
ALTER TABLE Patient ADD sAddress2 nvarchar(100) NULL; ALTER TABLE Patient ADD sAddress3 nvarchar(100) NULL; ALTER TABLE Patient ADD sCity nvarchar(10) NULL;
ALTER TABLE Patient ADD sOccupation nvarchar(100) NULL; ALTER TABLE Patient ADD sInsurance nvarchar(100) NULL; ALTER TABLE Patient ADD sNotes nvarchar(100) NULL;
ALTER TABLE Patient ADD sEmergencyName nvarchar(50) NULL; ALTER TABLE Patient ADD refFrom nvarchar(100) NULL; ALTER TABLE Patient ADD refTo nvarchar(6) NULL;
ALTER TABLE Patient ADD sState nvarchar(50) NULL; ALTER TABLE Patient ADD sZip nvarchar(100) NULL; ALTER TABLE Patient ADD sEmergencyPhone nvarchar(50) NULL;
ALTER TABLE Patient ADD sCountry nvarchar(100) NULL;
GO
