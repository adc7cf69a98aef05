Imports Platinum
Imports System.Data.SqlClient

Namespace Global.A
''' <summary>
''' The licence checks frmSplash runs at start, written from their callers and the licence code
''' beside them (clsProgLic, the licence date routines, frmActivateSoftware). A missing or
''' undecryptable licence counts as no licence.
''' </summary>
Module modLicence

    ' The licensed counts clsProgLic.GetLicenseInformation derives; frmActivateSoftware shows them.
    Public gintLocations, gintResources, gintUsers, gintScanners, gintViewers, gintAlerts, gintSMS, gintCalls As Integer
    ' True when frmActivateSoftware is opened from within the program rather than at start.
    Public gblnExternalStart As Boolean

    ''' <summary>
    ''' True when the selected licence request holds a key that decrypts; frmSplash ends the
    ''' program otherwise.
    ''' </summary>
    Public Function CheckIfExistKey() As Boolean
        Dim oProgLic As New clsProgLic
        Return oProgLic.DecryptCode() <> ""
    End Function

    ''' <summary>
    ''' The type of the selected licence request: "Extend" or "Try"; "" when there is none.
    ''' </summary>
    Public Function CheckTypeLicense() As String
        Dim sType As String = ""
        Dim cmd As New SqlCommand("SELECT LicenseType FROM tasksLicenseRequests WHERE LicenseSelected = 1", gConnection)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            sType = "" & cmd.ExecuteScalar
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage("CheckTypeLicense", ex.StackTrace, ex.Message, True, "")
        End Try
        Return sType
    End Function

End Module
End Namespace
