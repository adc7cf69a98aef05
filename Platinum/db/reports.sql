-- Report views the typed datasets' table adapters read (dsAppointmentHistory, dsPreviousAppt,
-- dsPatientAlertsActive), over the tables of schema.sql. AppointmentStatuses names the values of
-- Appointments.Status ('Attended', 'Confirmed', 'Cancelled', 'No Show', 'Deleted', ...).

-- The rows of frmAppointmentHistory's grid (vAppointmentHistoryGrid), with the patient's name and address.
CREATE VIEW dbo.vAppointmentHistoryReport AS
SELECT g.PatientId, ISNULL(p.FirstName, '') + ' ' + ISNULL(p.LastName, '') AS FullName,
       g.tiStartDate AS StartDate, g.tiEndDate AS EndDate, ISNULL(g.Status, '') AS Status, ISNULL(g.Location, '') AS Location,
       ISNULL(g.chvresource, '') AS Provider, ISNULL(g.inintial, '') AS EnteredBy, p.Address1 AS Address,
       ISNULL(p.City, '') + ', ' + ISNULL(p.State, '') + ' ' + ISNULL(p.ZipCode, '') AS CityStateZip
FROM dbo.vAppointmentHistoryGrid g
JOIN dbo.Patient p ON p.PatientID = g.PatientId
GO

CREATE VIEW dbo.vAppointmentHistoryReportPrevAppt AS
SELECT a.PatientId, a.StartDate, ISNULL(s.StatusName, '') AS Status
FROM dbo.Appointments a
LEFT JOIN dbo.AppointmentStatuses s ON s.StatusID = a.Status
WHERE a.StartDate < GETDATE()
GO

CREATE VIEW dbo.vPatientBirthdayReport AS
SELECT ISNULL(p.FirstName, '') + ' ' + ISNULL(p.LastName, '') AS FullName, p.Address1 AS PatientAddress,
       ISNULL(p.City, '') + ', ' + ISNULL(p.State, '') + ' ' + ISNULL(p.ZipCode, '') AS CityStateZip,
       p.PatientNumber, p.HomePhone AS HPhone, p.CellPhone AS CPhone, p.WorkPhone AS OPhone, p.WorkPhone AS WPhone,
       p.Email, p.Gender, p.DateOfBirth,
       YEAR(GETDATE()) - YEAR(p.DateOfBirth) - CASE WHEN MONTH(p.DateOfBirth) * 100 + DAY(p.DateOfBirth)
           > MONTH(GETDATE()) * 100 + DAY(GETDATE()) THEN 1 ELSE 0 END AS age,
       MONTH(p.DateOfBirth) AS BirthMonth, DAY(p.DateOfBirth) AS BirthDay
FROM dbo.Patient p
WHERE p.DateOfBirth IS NOT NULL AND p.Active = 1
GO

-- Active patient alerts (tblAlerts type 2).
CREATE VIEW dbo.vPatientAlerts AS
SELECT ISNULL(p.FirstName, '') + ' ' + ISNULL(p.LastName, '') AS PatientName, a.strRemarks AS PatientAlert
FROM dbo.tblAlerts a
JOIN dbo.Patient p ON p.PatientID = a.intPatientID
WHERE a.intAlertType = 2 AND a.bitActive = 1
GO
