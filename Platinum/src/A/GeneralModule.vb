' License and device checks for the application, all run through the one shared SQL connection
' behind dbCon, which each query opens if closed and closes afterwards. A device ID is built from
' the creation time of a local file by turning each pair of digits into letters. UpdateDeviceIDSec
' stores that ID in License_tbl, and ChkLicence later compares the stored values. Further checks
' compare a table count or a month count with the limits in intFileCount and intAddMonth. Query
' failures are reported through CreateErrorEMailMessage and leave the function's default value in
' place.
Imports Platinum
Imports System
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Math
Imports DevExpress.XtraReports.UI


Namespace Global.A
Partial Module Gen


    ''' <summary>
    ''' Every query in this module runs on this one connection, so a method that ends by closing it
    ''' also closes it for any caller that had opened it.
    ''' </summary>
    Public ReadOnly Property dbCon As SqlConnection
        Get
            Return gConnection
        End Get
    End Property
    ''' <summary>
    ''' Upper limit on File_tbl rows that ChkFileCount checks against. At zero, every new record is
    ''' refused.
    ''' </summary>
    Public intFileCount As Integer
    ''' <summary>
    ''' Upper limit that ChkAddMonth checks the count from GetAddMonthCount against.
    ''' </summary>
    Public intAddMonth As Integer
    ''' <summary>
    ''' Key passed to clsSecurity.EncryptString and DecryptString, so it must be set before
    ''' InsertDeviceidSec or GetPassWordLocal runs.
    ''' </summary>
    Public strLicense As String

    Public Function GenerateDeviceID() As String

        Dim strDeviceID As String = ""

        Dim strFilePath As String = FilePath("6")
        ' Dir returns an empty string when no normal file matches the path, which is how a missing
        ' file is detected.
        Dim strHDD As String = Dir(strFilePath, FileAttribute.Normal)

        If strHDD = "" Then
            Return ""
        Else
            Dim dtCrTime As Date
            'Open the file and assign file object properties to the variable fn
            Dim fn As New System.IO.FileInfo(FilePath("6"))
            'Return the time the file was created
            dtCrTime = fn.CreationTime

            ' Each time part is formatted as two digits and each digit becomes one letter. For
            ' example, second 37 gives "37", then "H" and "F", so "HF". Minute 5 gives "05", then
            ' "CS". Hyphens follow the minute and day pairs, giving three groups of four letters.
            strDeviceID = EncryptionStuffBro(dtCrTime.Second.ToString("00"))
            strDeviceID += EncryptionStuffBro(dtCrTime.Minute.ToString("00")) & "-"
            strDeviceID += EncryptionStuffBro(dtCrTime.Hour.ToString("00"))
            strDeviceID += EncryptionStuffBro(dtCrTime.Day.ToString("00")) & "-"
            strDeviceID += EncryptionStuffBro(dtCrTime.Month.ToString("00"))
            strDeviceID += EncryptionStuffBro(dtCrTime.ToString("yy"))

        End If
        Return strDeviceID
    End Function
    ''' <summary>
    ''' Returns True only when License_tbl yields a non-empty Password_Code. Any exception leaves
    ''' the default False.
    ''' </summary>
    Public Function GetDeviceServerSec() As Boolean
        Dim blnValid As Boolean
        Dim strDeviceIDAll As Object
        Dim sqlCmd As SqlCommand

        Dim sqlStr As String = "SELECT " & _
               "Password_Code " & _
               "FROM License_tbl "


        Try
            If dbCon.State = ConnectionState.Closed Then
                dbCon.Open()
            End If
            sqlCmd = New SqlCommand(sqlStr, dbCon)
            sqlCmd.CommandType = CommandType.Text
            ' Prefixing an empty string turns a missing row (Nothing) into "", so the comparison
            ' below needs no null check.
            strDeviceIDAll = "" & sqlCmd.ExecuteScalar()
            sqlCmd = Nothing
            dbCon.Close()

            If strDeviceIDAll <> "" Then
                blnValid = True
            Else
                blnValid = False
            End If
        Catch ex As Exception
            dbCon.Close()

            CreateErrorEMailMessage("cls.GetDeviceServerSec", ex.StackTrace, ex.Message, True, "")
        End Try
        Return blnValid
    End Function

    ''' <summary>
    ''' Password_Code gets the encrypted ID first, then Device_ID gets the plain generated ID. Both
    ''' UPDATEs have no WHERE clause, so every row in License_tbl is changed.
    ''' </summary>
    Public Sub UpdateDeviceIDSec()
        InsertDeviceidSec()
        SetDeviceidSec()
    End Sub


    Public Sub SetDeviceidSec()

        Dim strDeviceid As String = GenerateDeviceID()

        ' No WHERE clause, so every license row receives the same ID.
        Dim sqlstr As String = "UPDATE License_tbl SET Device_ID = @DeviceID"

        Try
            If dbCon.State = ConnectionState.Closed Then
                dbCon.Open()
            End If
            Dim sqlCmd As New SqlCommand(sqlstr, dbCon)
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.AddWithValue("@DeviceID", strDeviceid)
            Dim ret As Object = sqlCmd.ExecuteScalar()
            sqlCmd = Nothing
            dbCon.Close()


        Catch ex As Exception
            dbCon.Close()

            CreateErrorEMailMessage("Mdl_Gen.SetDeviceidSec", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub


    Public Sub InsertDeviceidSec()

        ' If the marker file is missing, GenerateDeviceID returns "", and the empty string is
        ' encrypted and stored.
        Dim strDeviceIDAll As String = Platinum.clsSecurity.EncryptString(GenerateDeviceID(), strLicense)

        Dim sqlstr As String = "UPDATE License_tbl SET Password_Code = @PasswordCode"

        Try
            If dbCon.State = ConnectionState.Closed Then
                dbCon.Open()
            End If
            Dim sqlCmd As New SqlCommand(sqlstr, dbCon)
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.AddWithValue("@PasswordCode", strDeviceIDAll)
            Dim ret As Object = sqlCmd.ExecuteScalar()
            sqlCmd = Nothing
            dbCon.Close()


        Catch ex As Exception
            dbCon.Close()

            CreateErrorEMailMessage("Mdl_Gen.InsertDeviceid", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Compares the decrypted Device_ID with the raw Device_ID2. On a mismatch or any exception it
    ''' shows a message box and returns False.
    ''' </summary>
    Public Function ChkLicence() As Boolean

        Try
            Dim strPasswordServer As String
            Dim strPasswordLOCAL As String = GetPassWordLocal()
            strPasswordServer = GetPasswordServer()

            ' Both getters return "" when their query fails, and that value is compared here like
            ' any other.
            If strPasswordLOCAL = strPasswordServer Then
                Return True
            Else
                ChkLicence = False
                Dim result As MsgBoxResult = MsgBox("Unable to validate License. ", MsgBoxStyle.Exclamation, applicationName)
            End If
        Catch ex As Exception
            ChkLicence = False
            Dim result As MsgBoxResult = MsgBox("Unable to validate License. ", MsgBoxStyle.Exclamation, applicationName)
        End Try


    End Function
    Public Function GetPassWordLocal() As String
        Dim strPassWord As String = ""
        Dim sqlStr As String = "SELECT " & _
               "Device_ID " & _
               "FROM License_tbl "

        Try
            If dbCon.State = ConnectionState.Closed Then
                dbCon.Open()
            End If
            Dim sqlCmd As New SqlCommand(sqlStr, dbCon)
            sqlCmd.CommandType = CommandType.Text
            ' Decrypts with strLicense, so the key must match the one used when the value was
            ' written.
            strPassWord = Platinum.clsSecurity.DecryptString("" & sqlCmd.ExecuteScalar(), strLicense)
            sqlCmd = Nothing
            dbCon.Close()


        Catch ex As Exception
            dbCon.Close()

            CreateErrorEMailMessage("cls.GetPasswordLocal", ex.StackTrace, ex.Message, True, "")

        End Try
        GetPassWordLocal = strPassWord

    End Function
    ''' <summary>
    ''' Reads Device_ID2 as stored, with no decryption. The error label passed on failure is the
    ''' same one GetPassWordLocal uses.
    ''' </summary>
    Public Function GetPasswordServer() As String
        Dim strPassWord As String = ""
        Dim sqlStr As String = "SELECT " & _
               "Device_ID2 " & _
               "FROM License_tbl "

        Try
            If dbCon.State = ConnectionState.Closed Then dbCon.Open()
            Dim sqlCmd As New SqlCommand(sqlStr, dbCon)
            sqlCmd.CommandType = CommandType.Text
            strPassWord = "" & sqlCmd.ExecuteScalar()
            sqlCmd = Nothing
            dbCon.Close()


        Catch ex As Exception
            dbCon.Close()

            CreateErrorEMailMessage("cls.GetPasswordLocal", ex.StackTrace, ex.Message, True, "")

        End Try
        GetPasswordServer = strPassWord
    End Function

    ''' <summary>
    ''' Input must be at least two characters, or Substring throws. Callers pass values formatted as
    ''' "00" or "yy", so this always holds for them.
    ''' </summary>
    Public Function EncryptionStuffBro(ByVal strEncrypt As String) As String

        Dim strEncrypt1 As String = StuffEncryptionBro(strEncrypt.Substring(0, 1).ToString)
        Dim strEncrypt2 As String = StuffEncryptionBro(strEncrypt.Substring(1, 1).ToString)

        Return strEncrypt1 & strEncrypt2

    End Function


    ''' <summary>
    ''' Maps one digit to one letter. Any input that matches no case returns "".
    ''' </summary>
    Public Function StuffEncryptionBro(ByVal strEncrypt As String) As String
        Dim strStuff As String = ""

        Select Case strEncrypt
            Case 0
                strStuff = "C"
            Case 1
                strStuff = "i"
            Case 2
                strStuff = "T"
            Case 3
                strStuff = "H"
            Case 4
                strStuff = "A"
            Case 5
                strStuff = "S"
            Case 6
                strStuff = "o"
            Case 7
                strStuff = "F"
            Case 8
                strStuff = "T"
            Case 9
                strStuff = "E"
        End Select

        Return strStuff
    End Function

    ''' <summary>
    ''' Reverse lookup for StuffEncryptionBro. Any character not listed yields 0.
    ''' </summary>
    Public Function ConvertStringToInt(ByVal strEncrypt As String) As Integer
        Dim strStuff As Integer = 0

        Select Case strEncrypt
            Case "C"
                strStuff = 0
            Case "i"
                strStuff = 1
            Case "T"
                strStuff = 2
            Case "H"
                strStuff = 3
            Case "A"
                strStuff = 4
            Case "S"
                strStuff = 5
            Case "o"
                strStuff = 6
            Case "F"
                strStuff = 7
            Case "T"
                strStuff = 8
            Case "E"
                strStuff = 9
        End Select

        Return strStuff
    End Function

    ''' <summary>
    ''' Returns True only when a GET to the time server answers with HTTP 200. Any exception,
    ''' network or otherwise, gives False.
    ''' </summary>
    Public Function ConnectionStatus() As Boolean
        Dim blnConnected As Boolean = False

        Try
            Dim request As Net.HttpWebRequest = Net.HttpWebRequest.Create("http://timeserver.example")
            Dim response As Net.HttpWebResponse = request.GetResponse
            request.Abort()
            If response.StatusCode = Net.HttpStatusCode.OK Then
                blnConnected = True
            End If
        Catch ex As Net.WebException
            blnConnected = False
        Catch ex As Exception
            blnConnected = False
        End Try

        Return blnConnected
    End Function

    ''' <summary>
    ''' Writes the License_tbl rows to the file at FilePath("1"), one line per row, and returns True
    ''' once at least one row has been read.
    ''' </summary>
    Public Function lisencedone() As Boolean
        Dim sqlstr As String = "SELECT Password_Code FROM License_tbl"
        Dim sqlcmd As SqlCommand = New SqlCommand(sqlstr, dbCon)

        Dim tmpReader As SqlDataReader

        Dim sw As System.IO.StreamWriter
        Dim strTextLine As String = ""

        Try
            ' The writer is created before the query runs, so the file exists even when the query
            ' then fails. The catch block deletes it in that case.
            sw = New System.IO.StreamWriter(FilePath("1"))

            sqlcmd.CommandType = CommandType.Text
            If dbCon.State = ConnectionState.Closed Then
                sqlcmd.Connection.Open()
            End If
            tmpReader = sqlcmd.ExecuteReader
            While tmpReader.Read
                lisencedone = True

                ' IIf evaluates both branches, so GetValue runs even when the column is null.
                strTextLine = IIf(tmpReader.IsDBNull(0), "", tmpReader.GetValue(0))
                strTextLine = strTextLine & "" & IIf(tmpReader.IsDBNull(1), "", tmpReader.GetValue(1))
                strTextLine = strTextLine & "" & IIf(tmpReader.IsDBNull(2), "", tmpReader.GetValue(2))
                strTextLine = strTextLine & "" & IIf(tmpReader.IsDBNull(3), "", tmpReader.GetValue(3))
                strTextLine = strTextLine & "" & IIf(tmpReader.IsDBNull(4), "", tmpReader.GetValue(4))
                strTextLine = strTextLine & "" & IIf(tmpReader.IsDBNull(5), "", tmpReader.GetValue(5))
                strTextLine = strTextLine & "" & IIf(tmpReader.IsDBNull(6), "", tmpReader.GetValue(6))
                strTextLine = strTextLine & "" & IIf(tmpReader.IsDBNull(7), "", tmpReader.GetValue(7))

                sw.WriteLine(strTextLine)
            End While
            sw.Close()
            tmpReader.Close()
            sqlcmd = Nothing

            dbCon.Close()

        Catch ex As Exception
            ' On any failure the result is False and the partly written file is deleted. A failure
            ' to delete is ignored.
            lisencedone = False
            dbCon.Close()
            Dim strFile As String = FilePath("1")
            Try
                Kill(strFile)
            Catch

            End Try
        End Try
    End Function

    Public Sub DeleteOldDeviceServer()

        ' Removes every license row, not just the current device's row.
        Dim sqlstr As String = "DELETE FROM License_tbl"

        Try
            If dbCon.State = ConnectionState.Closed Then
                dbCon.Open()
            End If
            Dim sqlCmd As New SqlCommand(sqlstr, dbCon)
            Dim ret As Object = sqlCmd.ExecuteScalar()
            sqlCmd = Nothing
            dbCon.Close()


        Catch ex As Exception
            dbCon.Close()

            CreateErrorEMailMessage("Mdl_Gen.UpdateDeviceid", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Expire_Date is implicitly converted to Integer. If the query fails, the function returns 0.
    ''' </summary>
    Public Function GetExpireDate() As Integer
        Dim sqlStr As String = "SELECT " & _
               "Expire_Date " & _
               "FROM License_tbl "

        Try
            If dbCon.State = ConnectionState.Closed Then
                dbCon.Open()
            End If
            Dim sqlCmd As New SqlCommand(sqlStr, dbCon)
            sqlCmd.CommandType = CommandType.Text
            GetExpireDate = sqlCmd.ExecuteScalar()
            sqlCmd = Nothing
            dbCon.Close()


        Catch ex As Exception
            dbCon.Close()

            CreateErrorEMailMessage("cls.GetExpireDate", ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    ''' <summary>
    ''' If the query fails, the function returns 0, so ChkFileCount then allows any positive limit.
    ''' </summary>
    Public Function GetFileCount() As Integer
        Dim sqlStr As String = "SELECT " & _
               "COUNT(*) " & _
               "FROM File_tbl "

        Try
            If dbCon.State = ConnectionState.Closed Then dbCon.Open()
            Dim sqlCmd As New SqlCommand(sqlStr, dbCon)
            sqlCmd.CommandType = CommandType.Text
            GetFileCount = sqlCmd.ExecuteScalar()
            sqlCmd = Nothing
            dbCon.Close()


        Catch ex As Exception
            dbCon.Close()

            CreateErrorEMailMessage("cls.GetFileCount", ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    ''' <summary>
    ''' Allows one more record only if the count after adding it stays within intFileCount. With a
    ''' limit of 50, a count of 49 passes (49 + 1 is not more than 50) and UpdateFileCount is
    ''' called. A count of 50 is refused with a message.
    ''' </summary>
    Public Function ChkFileCount() As Boolean
        Dim intCount As Integer = GetFileCount()

        If intCount + 1 > intFileCount Then
            ChkFileCount = False
            Dim result As MsgBoxResult = MsgBox("The number of records allowed by your license has been reached.", MsgBoxStyle.Information, "License Limit")
        Else
            UpdateFileCount()
            ChkFileCount = True
        End If
    End Function

    ''' <summary>
    ''' Same check as ChkFileCount, applied to months. When the new month fits within intAddMonth,
    ''' UpdateAddMonthCount is called before returning True.
    ''' </summary>
    Public Function ChkAddMonth() As Boolean
        Dim intCount As Integer = GetAddMonthCount()

        If intCount + 1 > intAddMonth Then
            ChkAddMonth = False
            Dim result As MsgBoxResult = MsgBox("The number of months allowed by your license has been reached.", MsgBoxStyle.Information, "License Limit")
        Else
            UpdateAddMonthCount()
            ChkAddMonth = True
        End If
    End Function


End Module
End Namespace
