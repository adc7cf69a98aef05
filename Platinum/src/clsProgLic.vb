' Derives licence limits from the selected licence record. DecryptCode reads the stored value of
' the row marked LicenseSelected and decrypts it with gEncryptionKey. GetLicenseInformation splits
' that text on "_", subtracts device ID digits from each field, and writes the results to the
' instance properties and the global limits.
Imports System.Data.SqlClient
Imports A

Public Class clsProgLic
    ''' <summary>
    ''' intReserve is not set by either method in this class.
    ''' </summary>
    Private intLocations As Integer
    Private intResources As Integer
    Private intUsers As Integer
    Private intScanners As Integer
    Private intViewers As Integer
    Private intEmail As Integer
    Private intSMS As Integer
    Private intTele As Integer
    Private intReserve As Integer

    'Max Nums for: Locations, Resources, Users, Scanners, Viewers, Email, SMS, Tele

    Public Function DecryptCode() As String
        Dim decrytKey As String
        Dim decrytFromDB As String

        decrytKey = ""
        ' ExecuteScalar returns the first column of the first matching row, so only one of several
        ' selected rows is used; with no row, the concatenation yields an empty string.
        decrytFromDB = "SELECT LicenseRequestID FROM tasksLicenseRequests WHERE LicenseSelected = 1"
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim mySQLCmd As New SqlCommand(decrytFromDB, gConnection)
            mySQLCmd.CommandType = CommandType.Text
            decrytKey = "" & mySQLCmd.ExecuteScalar
            mySQLCmd = Nothing
            ' Closing before decryption means a decryption error leaves the connection already
            ' closed.
            gConnection.Close()
            decrytKey = clsSecurity.DecryptString(decrytKey, gEncryptionKey)
        Catch ex As Exception
            ' On any failure the caller gets an empty string.
            decrytKey = ""
            gConnection.Close()
            CreateErrorEMailMessage("Class clsProgLic method DecryptCode ", ex.StackTrace, ex.Message, True, "")
        End Try
        Return decrytKey
    End Function

    ''' <summary>
    ''' Sets the global current limits from the licence. The decrypted key is split on "_" into
    ''' at least eight numeric fields, and each limit is a field minus one or two digits of the
    ''' device ID (GenerateDeviceID). "NoLicense" gives fixed defaults instead.
    ''' </summary>
    Public Sub GetLicenseInformation()
        Dim thekey As String
        Dim decrypted As String
        Dim lcode() As String

        thekey = DecryptCode()
        decrypted = GenerateDeviceID()
        ' An empty key splits into one empty field, which is not "NoLicense", so the first
        ' subtraction fails to convert and the error is logged with the globals untouched.
        lcode = thekey.Split("_"c)
        Try
            If thekey <> "NoLicense" Then
                ' Device ID characters used: 0 and 1 for Locations, 2 and 3 for Resources, 5 and 6
                ' for Users, then 7, 8, 10, 11 and 12 singly. Positions 4 and 9 are skipped, and
                ' an ID shorter than 13 characters throws in Substring.
                Locations = ConvertStringToInt(decrypted.Substring(0, 1))
                Locations = Locations + ConvertStringToInt(decrypted.Substring(1, 1))
                ' The string field is converted to a number by late binding. For example, if
                ' the device ID starts with "TH" (2 and 3) and the first field is "15", then
                ' Locations = 15 - (2 + 3) = 10. A non-numeric or missing field throws and is
                ' logged below.
                Locations = lcode(0) - Locations

                Resources = ConvertStringToInt(decrypted.Substring(2, 1))
                Resources = Resources + ConvertStringToInt(decrypted.Substring(3, 1))
                Resources = lcode(1) - Resources

                Users = ConvertStringToInt(decrypted.Substring(5, 1))
                Users = Users + ConvertStringToInt(decrypted.Substring(6, 1))
                Users = lcode(2) - Users

                Scanners = ConvertStringToInt(decrypted.Substring(7, 1))
                ' From Scanners on, each field has a single digit subtracted rather than a pair.
                Scanners = lcode(3) - Scanners
                Viewers = ConvertStringToInt(decrypted.Substring(8, 1))
                Viewers = lcode(4) - Viewers
                Email = ConvertStringToInt(decrypted.Substring(10, 1))
                Email = lcode(5) - Email
                SMS = ConvertStringToInt(decrypted.Substring(11, 1))
                SMS = lcode(6) - SMS
                Tele = ConvertStringToInt(decrypted.Substring(12, 1))
                Tele = lcode(7) - Tele
                ' The globals are written only after all eight limits are computed, so an
                ' exception above leaves every global as before, though the properties may be
                ' partly updated.
                gintLocations = Locations
                gintResources = Resources
                gintUsers = Users
                gintScanners = Scanners
                gintViewers = Viewers
                ' Email feeds gintAlerts and Tele feeds gintCalls.
                gintAlerts = Email
                gintSMS = SMS
                gintCalls = Tele
            Else
                ' These fixed defaults go only to the globals; the instance properties keep their
                ' current values.
                gintLocations = 10
                gintResources = 100
                gintUsers = 100
                gintScanners = 100
                gintViewers = 100
                gintAlerts = 1
                gintSMS = 0
                gintCalls = 0
            End If
        Catch ex As System.Exception
            ' The error is reported and not rethrown.
            CreateErrorEMailMessage("Class clsProgLic method GetLicenseInformation ", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Public Property Locations() As Integer
        Get
            Return intLocations
        End Get
        Set(ByVal value As Integer)
            intLocations = value
        End Set
    End Property

    Public Property Resources() As Integer
        Get
            Return intResources
        End Get
        Set(ByVal value As Integer)
            intResources = value
        End Set
    End Property

    Public Property Users() As Integer
        Get
            Return intUsers
        End Get
        Set(ByVal value As Integer)
            intUsers = value
        End Set
    End Property

    Public Property Scanners() As Integer
        Get
            Return intScanners
        End Get
        Set(ByVal value As Integer)
            intScanners = value
        End Set
    End Property

    Public Property Viewers() As Integer
        Get
            Return intViewers
        End Get
        Set(ByVal value As Integer)
            intViewers = value
        End Set
    End Property

    Public Property Email() As Integer
        Get
            Return intEmail
        End Get
        Set(ByVal value As Integer)
            intEmail = value
        End Set
    End Property

    Public Property SMS() As Integer
        Get
            Return intSMS
        End Get
        Set(ByVal value As Integer)
            intSMS = value
        End Set
    End Property

    Public Property Tele() As Integer
        Get
            Return intTele
        End Get
        Set(ByVal value As Integer)
            intTele = value
        End Set
    End Property

    Public Property Reserve() As Integer
        Get
            Return intReserve
        End Get
        Set(ByVal value As Integer)
            intReserve = value
        End Set
    End Property

End Class
