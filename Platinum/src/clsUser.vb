' Fills one account object from the first row a stored procedure returns, looked up either by
' login name or by numeric id on the shared gConnection. Both loaders map columns 0 to 6 by
' position onto the properties and turn a null middle initial or password into an empty string.
' They skip all assignments when no row comes back or column 0 is null. Neither rethrows: on error
' they close the connection and pass the stack trace and message to CreateErrorEMailMessage.
Imports System.Data.SqlClient
''' <summary>
''' Holds one staff account. The load methods fill it from stored procedures over the shared gConnection.
''' </summary>
Public Class clsUser

    Private lngUserId As Long
    Private strFirstName As String
    Private strLastName As String
    Private strMiddleInitial As String
    Private strLoginName As String
    Private strPassword As String
    Private datPasswordExpirationDate As DateTime

    Property FirstName() As String
        Get
            Return strFirstName
        End Get
        Set(ByVal Value As String)
            strFirstName = Value
        End Set
    End Property
    Property LastName() As String
        Get
            Return strLastName
        End Get
        Set(ByVal Value As String)
            strLastName = Value
        End Set
    End Property
    Property MiddleInitial() As String
        Get
            Return strMiddleInitial
        End Get
        Set(ByVal Value As String)
            strMiddleInitial = Value
        End Set
    End Property
    Property Password() As String
        Get
            Return strPassword
        End Get
        Set(ByVal Value As String)
            strPassword = Value
        End Set
    End Property
    Property LoginName() As String
        Get
            Return strLoginName
        End Get
        Set(ByVal Value As String)
            strLoginName = Value
        End Set
    End Property
    Property UserId() As Long
        Get
            Return lngUserId
        End Get
        Set(ByVal Value As Long)
            lngUserId = Value
        End Set
    End Property
    Property PasswordExpirationDate() As DateTime
        Get
            Return datPasswordExpirationDate
        End Get
        Set(ByVal Value As DateTime)
            datPasswordExpirationDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns True once a row is read, even when column 0 is null and nothing is assigned, and
    ''' False when there is no row. The result is never set in the Catch, so a failure before the
    ''' read returns False. A failure raised during column mapping returns True with some properties
    ''' filled.
    ''' </summary>
    Function GetUserInfo(ByVal strLoginName As String) As Boolean
        Dim objDA As SqlCommand
        Dim strSelect As String = "GetUserInfoByLoginName"
        objDA = New SqlCommand(strSelect, gConnection)
        objDA.CommandType = CommandType.StoredProcedure
        Dim objParam As SqlParameter
        ' The parameter shadows the field of the same name, so LoginName is set only from column 1
        ' of the result, not from this argument.
        objParam = objDA.Parameters.AddWithValue("@LoginName", strLoginName)
        Try
            ' The connection is opened only if it is closed, but it is closed on every path, so a
            ' caller's open gConnection is closed afterwards.
            If gConnection.State = ConnectionState.Closed Then
                objDA.Connection.Open()
            End If
            Dim cmdReader As SqlDataReader
            cmdReader = objDA.ExecuteReader()
            If cmdReader.Read() Then
                GetUserInfo = True
                If Not cmdReader.IsDBNull(0) Then
                    ' CType converts whatever numeric type column 0 holds to Long. Columns 1 to 3
                    ' are read with GetString, which throws on a null and sends control to the
                    ' Catch.
                    UserId = CType(cmdReader.GetValue(0), Long)
                    LoginName = cmdReader.GetString(1)
                    FirstName = cmdReader.GetString(2)
                    LastName = cmdReader.GetString(3)
                    If Not cmdReader.IsDBNull(4) Then
                        MiddleInitial = cmdReader.GetString(4)
                    Else
                        MiddleInitial = ""
                    End If
                    If Not cmdReader.IsDBNull(5) Then
                        Password = cmdReader.GetString(5)
                    Else
                        Password = ""
                    End If
                    ' Column 6 has no null check, and CType on a DBNull throws, so a null here
                    ' ends in the Catch with the earlier properties already set.
                    PasswordExpirationDate = CType(cmdReader.GetValue(6), DateTime)
                End If
                cmdReader.Close()
                objDA = Nothing
                gConnection.Close()
            Else
                GetUserInfo = False
                cmdReader.Close()
                gConnection.Close()
            End If
        Catch ex As Exception
            objDA = Nothing
            gConnection.Close()
            Call CreateErrorEMailMessage("GetUserInfo", ex.StackTrace, ex.Message, True, "")
        End Try

    End Function

    ''' <summary>
    ''' Uses the same column mapping as GetUserInfo, but column 0 is only tested, so UserId keeps
    ''' the value it had. As a Sub it gives the caller no sign of whether a row was found or an
    ''' error occurred.
    ''' </summary>
    Sub GetUserInfoByUserId(ByVal intUserId As Integer)
        Dim objDA As SqlCommand
        Dim strSelect As String = "GetUserInfoByUserId"
        objDA = New SqlCommand(strSelect, gConnection)
        objDA.CommandType = CommandType.StoredProcedure
        Dim objParam As SqlParameter
        ' The argument is an Integer, so only ids up to 2,147,483,647 can be requested here,
        ' although UserId is a Long.
        objParam = objDA.Parameters.AddWithValue("@UserId", intUserId)
        Try
            If gConnection.State = ConnectionState.Closed Then
                objDA.Connection.Open()
            End If
            Dim cmdReader As SqlDataReader
            cmdReader = objDA.ExecuteReader()
            If cmdReader.Read() Then
                If Not cmdReader.IsDBNull(0) Then
                    LoginName = cmdReader.GetString(1)
                    FirstName = cmdReader.GetString(2)
                    LastName = cmdReader.GetString(3)
                    If Not cmdReader.IsDBNull(4) Then
                        MiddleInitial = cmdReader.GetString(4)
                    Else
                        MiddleInitial = ""
                    End If
                    If Not cmdReader.IsDBNull(5) Then
                        Password = cmdReader.GetString(5)
                    Else
                        Password = ""
                    End If
                    PasswordExpirationDate = CType(cmdReader.GetValue(6), DateTime)
                End If
                cmdReader.Close()
                objDA = Nothing
                gConnection.Close()
            Else
                cmdReader.Close()
                gConnection.Close()
            End If
        Catch ex As Exception
            objDA = Nothing
            gConnection.Close()
            Call CreateErrorEMailMessage("GetUserInfoByUserID", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub



End Class
