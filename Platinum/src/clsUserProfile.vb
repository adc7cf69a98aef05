' Holds a user's stored view settings: a location, an active view number, five per-view provider
' counts and a theme name. GetUserProfile fills them from the first row of a stored procedure run
' on the shared gConnection, mapping columns 1 to 9 by position. It leaves them untouched when no
' row comes back or column 0 is null. Errors close the connection and go to
' CreateErrorEMailMessage rather than reaching the caller.
Imports System.Data.SqlClient
Public Class clsUserProfile

    ''' <summary>
    ''' No member of this class assigns this field, because GetUserProfile's parameter shares its
    ''' name and shadows it.
    ''' </summary>
    Private lngUserId As Long
    Private lngLocationId As Long
    Private strLocation As String
    Private intActiveView As Integer
    ''' <summary>
    ''' The five counts below are filled in this order from columns 4 to 8.
    ''' </summary>
    Private intDaysVisibileProviders As Integer
    Private intWeekVisibileProviders As Integer
    Private intWorkWeekVisibileProviders As Integer
    Private intMonthVisibileProviders As Integer
    Private intTimeLineVisibileProviders As Integer
    Private strTheme As String

    Property Theme() As String
        Get
            Return strTheme
        End Get
        Set(ByVal Value As String)
            strTheme = Value
        End Set
    End Property
    Property LocationId() As Long
        Get
            Return lngLocationId
        End Get
        Set(ByVal Value As Long)
            lngLocationId = Value
        End Set
    End Property

    Property Location() As String
        Get
            Return strLocation
        End Get
        Set(ByVal Value As String)
            strLocation = Value
        End Set
    End Property
    Property ActiveView() As Integer
        Get
            Return intActiveView
        End Get
        Set(ByVal Value As Integer)
            intActiveView = Value
        End Set
    End Property
    Property DaysVisibleProviders() As Integer
        Get
            Return intDaysVisibileProviders
        End Get
        Set(ByVal Value As Integer)
            intDaysVisibileProviders = Value
        End Set
    End Property
    Property WeekVisibleProviders() As Integer
        Get
            Return intWeekVisibileProviders
        End Get
        Set(ByVal Value As Integer)
            intWeekVisibileProviders = Value
        End Set
    End Property
    Property WorkWeekVisibleProviders() As Integer
        Get
            Return intWorkWeekVisibileProviders
        End Get
        Set(ByVal Value As Integer)
            intWorkWeekVisibileProviders = Value
        End Set
    End Property
    Property MonthVisibleProviders() As Integer
        Get
            Return intMonthVisibileProviders
        End Get
        Set(ByVal Value As Integer)
            intMonthVisibileProviders = Value
        End Set
    End Property
    Property TimeLineVisibleProviders() As Integer
        Get
            Return intTimeLineVisibileProviders
        End Get
        Set(ByVal Value As Integer)
            intTimeLineVisibileProviders = Value
        End Set
    End Property

    ''' <summary>
    ''' Callers get no result value. A missing row, a null column 0 and a caught error all leave the
    ''' properties as they were before the call, apart from any assigned before a failing column.
    ''' </summary>
    Sub GetUserProfile(ByVal lngUserId As Long)
        Dim cmdDA As SqlCommand
        Dim strSelect As String = "GetUserProfile"
        cmdDA = New SqlCommand(strSelect, gConnection)
        cmdDA.CommandType = CommandType.StoredProcedure
        Dim objParam As SqlParameter
        objParam = cmdDA.Parameters.AddWithValue("@UserId", lngUserId)

        Try
            ' The connection is opened only if it is closed and is closed on every path, so any
            ' open gConnection is closed after this call.
            If gConnection.State = ConnectionState.Closed Then
                cmdDA.Connection.Open()
            End If
            Dim cmdReader As SqlDataReader
            cmdReader = cmdDA.ExecuteReader()
            If cmdReader.Read() Then
                If Not cmdReader.IsDBNull(0) Then 'user profile row
                    ' Every column is converted with CType and no null check, so a DBNull in any
                    ' of columns 1 to 9 throws InvalidCastException and goes to the Catch. Columns
                    ' 0 to 9 must all be present, since GetValue throws past the last one.
                    LocationId = CType(cmdReader.GetValue(1), Long)
                    Location = CType(cmdReader.GetValue(2), String)
                    ActiveView = CType(cmdReader.GetValue(3), Integer)
                    DaysVisibleProviders = CType(cmdReader.GetValue(4), Integer)
                    WeekVisibleProviders = CType(cmdReader.GetValue(5), Integer)
                    WorkWeekVisibleProviders = CType(cmdReader.GetValue(6), Integer)
                    MonthVisibleProviders = CType(cmdReader.GetValue(7), Integer)
                    TimeLineVisibleProviders = CType(cmdReader.GetValue(8), Integer)
                    Theme = CType(cmdReader.GetValue(9), String)
                End If

                cmdReader.Close()
                cmdDA = Nothing
                gConnection.Close()
            Else 'no user profile row

                ' Reaching here leaves the object's defaults in place, which on a new object are
                ' zero for the numbers and Nothing for Location and Theme.
                cmdReader.Close()
                cmdDA = Nothing
                gConnection.Close()

            End If
        Catch ex As Exception
            cmdDA = Nothing
            gConnection.Close()
            Call CreateErrorEMailMessage("GetUserProfile", ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub



End Class
