Imports System.Data.SqlClient
Imports A

Public Class clsProgLic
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
        decrytFromDB = "SELECT LicenseRequestID FROM tasksLicenseRequests WHERE LicenseSelected = 1"
        Try
            If PLATINUM_CNX.State = ConnectionState.Closed Then PLATINUM_CNX.Open()
            Dim mySQLCmd As New SqlCommand(decrytFromDB, PLATINUM_CNX)
            mySQLCmd.CommandType = CommandType.Text
            ' Concatenating with an empty string turns a missing scalar into an empty string
            ' rather than Nothing.
            decrytKey = "" & mySQLCmd.ExecuteScalar
            mySQLCmd = Nothing
            PLATINUM_CNX.Close()
            decrytKey = clsSecurity.DecryptString(decrytKey, currentdecryptkey)
        Catch ex As Exception
            PLATINUM_CNX.Close()
            NewError("Class clsProgLic method DecryptCode ", ex.StackTrace, ex.Message, True, "")
        End Try
        Return decrytKey
    End Function

    ''' <summary>
    ''' Sets the global current limits from the licence. The decrypted key is split on "_" into
    ''' at least eight numeric fields, and each limit is a field minus one or two digits of the
    ''' Ghmkey string. "NoLicense" gives fixed defaults instead.
    ''' </summary>
    Public Sub GetLicenseInformation()
        Dim thekey As String
        Dim decrypted As String
        Dim lcode() As String

        thekey = DecryptCode()
        decrypted = Ghmkey()
        lcode = thekey.Split("_"c)
        Try
            If thekey <> "NoLicense" Then
                Locations = StrToInt(decrypted.Substring(0, 1))
                Locations = Locations + StrToInt(decrypted.Substring(1, 1))
                ' The string field is converted to a number by late binding. For example, if
                ' the Ghmkey string starts with "23" and the first field is "15", then
                ' Locations = 15 - (2 + 3) = 10. A non-numeric or missing field throws and is
                ' logged below.
                Locations = lcode(0) - Locations

                Resources = StrToInt(decrypted.Substring(2, 1))
                Resources = Resources + StrToInt(decrypted.Substring(3, 1))
                Resources = lcode(1) - Resources

                ' Digits at offsets 4 and 9 are not used. The string needs at least 13
                ' characters, or Substring throws.
                Users = StrToInt(decrypted.Substring(5, 1))
                Users = Users + StrToInt(decrypted.Substring(6, 1))
                Users = lcode(2) - Users

                Scanners = StrToInt(decrypted.Substring(7, 1))
                Scanners = lcode(3) - Scanners
                Viewers = StrToInt(decrypted.Substring(8, 1))
                Viewers = lcode(4) - Viewers
                Email = StrToInt(decrypted.Substring(10, 1))
                Email = lcode(5) - Email
                SMS = StrToInt(decrypted.Substring(11, 1))
                SMS = lcode(6) - SMS
                Tele = StrToInt(decrypted.Substring(12, 1))
                Tele = lcode(7) - Tele
                ' The globals are assigned only after all eight values are computed. A failure
                ' earlier leaves them at their previous values, although some properties may
                ' already have changed.
                currentlocations = Locations
                currentresources = Resources
                currentusers = Users
                currentscanners = Scanners
                currentviewers = Viewers
                currentemail = Email
                currentsms = SMS
                currenttele = Tele
            Else
                ' Defaults used when no licence is selected.
                currentlocations = 10
                currentresources = 100
                currentusers = 100
                currentscanners = 100
                currentviewers = 100
                currentemail = 1
                currentsms = 0
                currenttele = 0
            End If
        Catch ex As System.Exception
            NewError("Class clsProgLic method GetLicenseInformation ", ex.StackTrace, ex.Message, True, "")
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
