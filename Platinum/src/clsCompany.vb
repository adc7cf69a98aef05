' Reads one company's details from the database into the private fields behind its seven public
' properties. GetCompanyInfo takes its SQL text from myConsts.Statment and runs it as a plain text
' command on the shared connection gConnection, opening that connection only if it is closed. It
' copies columns 0 to 6 of the first row into the properties in declaration order. Failures go to
' CreateErrorEMailMessage instead of propagating, and the connection is closed when the method
' returns.
Imports System.Data.SqlClient

Public Class clsCompany
    Private intCompanyId As Integer
    Private strCompanyName As String
    Private strCompanyAddress As String
    Private strCompanyCity As String
    Private strCompanyPhone As String
    Private strCompanyFax As String
    Private strCompanyEmail As String

    Public Property CompanyId() As Integer
        Get
            Return intCompanyId
        End Get
        Set(ByVal value As Integer)
            intCompanyId = value
        End Set
    End Property
    Public Property CompanyName() As String
        Get
            Return strCompanyName
        End Get
        Set(ByVal value As String)
            strCompanyName = value
        End Set
    End Property
    Public Property CompanyAddress() As String
        Get
            Return strCompanyAddress
        End Get
        Set(ByVal value As String)
            strCompanyAddress = value
        End Set
    End Property
    Public Property CompanyCity() As String
        Get
            Return strCompanyCity
        End Get
        Set(ByVal value As String)
            strCompanyCity = value
        End Set
    End Property
    Public Property CompanyPhone() As String
        Get
            Return strCompanyPhone
        End Get
        Set(ByVal value As String)
            strCompanyPhone = value
        End Set
    End Property
    Public Property CompanyFax() As String
        Get
            Return strCompanyFax
        End Get
        Set(ByVal value As String)
            strCompanyFax = value
        End Set
    End Property
    Public Property CompanyEmail() As String
        Get
            Return strCompanyEmail
        End Get
        Set(ByVal value As String)
            strCompanyEmail = value
        End Set
    End Property

    ''' <summary>
    ''' Only the first row is used. If the query returns no rows, or column 0 of the first row is
    ''' null, no property is touched and the object keeps whatever values it had before the call.
    ''' </summary>
    Public Sub GetCompanyInfo()

        Const intOptions As Int32 = 1255
        Dim strStatement As String = myConsts.Statment(intOptions)
        Dim cmd As New SqlCommand(strStatement, gConnection)
        cmd.CommandType = CommandType.Text

        Try
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If

            Dim dbRead2 As SqlDataReader = cmd.ExecuteReader()

            If dbRead2.Read() Then
                If dbRead2.IsDBNull(0) = False Then

                    With Me
                        .CompanyId = dbRead2.GetValue(0)
                        ' IIf evaluates both arguments, so GetValue is called even for a null
                        ' column. The test then picks the empty string, so in each text property a
                        ' null column becomes "" instead of DBNull.
                        .CompanyName = IIf(dbRead2.IsDBNull(1) = True, "", dbRead2.GetValue(1))
                        .CompanyAddress = IIf(dbRead2.IsDBNull(2) = True, "", dbRead2.GetValue(2))
                        .CompanyCity = IIf(dbRead2.IsDBNull(3) = True, "", dbRead2.GetValue(3))
                        .CompanyPhone = IIf(dbRead2.IsDBNull(4) = True, "", dbRead2.GetValue(4))
                        .CompanyFax = IIf(dbRead2.IsDBNull(5) = True, "", dbRead2.GetValue(5))
                        .CompanyEmail = IIf(dbRead2.IsDBNull(6) = True, "", dbRead2.GetValue(6))
                    End With

                End If
            End If

            dbRead2.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(myConsts.Statment(1304), ex.StackTrace, ex.Message, True, "")

        End Try
        cmd = Nothing
        ' This close runs after both the normal path and the Catch path, so the shared connection
        ' ends closed even when it was already open on entry.
        gConnection.Close()

    End Sub

End Class
