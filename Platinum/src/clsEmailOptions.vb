' Holds the settings used for outgoing e-mail and loads them from the database. GetEmailOptions
' runs the statement that myConsts.Statment returns for key 1325 and fills every property from one
' row, turning null columns into empty strings, zero or False. GetEmailCampaignOptions runs a
' statement built for one campaign id and overwrites only Subject, Message, Signature and
' Disclaimer, so calling it after GetEmailOptions keeps the general settings and swaps in the
' campaign text. Both methods share gConnection, open it only when it is closed, close it on both
' the success and the error path, and hand errors to CreateErrorEMailMessage.
Imports System.Data.SqlClient

Public Class clsEmailOptions
    Private blnEmailEnabled As Boolean
    Private dtSendTime As DateTime
    Private strWorkstation As String
    Private intDaysFirst As Integer
    Private intDaysSecond As Integer
    Private strSender As String
    Private strSubject As String
    Private strMessage As String
    Private strSignature As String
    Private strDisclaimer As String
    Private blnAllowReply As Boolean
    Private strReplyAddress As String
    Private strEmailLicense As String
    Private blnIncludeResource As Boolean

    Public Property IncludeResource() As Boolean
        Get
            Return blnIncludeResource
        End Get
        Set(ByVal value As Boolean)
            blnIncludeResource = value
        End Set
    End Property

    Public Property EmailLicense() As String
        Get
            Return strEmailLicense
        End Get
        Set(ByVal value As String)
            strEmailLicense = value
        End Set
    End Property

    Public Property AllowReply() As Boolean
        Get
            Return blnAllowReply
        End Get
        Set(ByVal value As Boolean)
            blnAllowReply = value
        End Set
    End Property
    Public Property ReplyAddress() As String
        Get
            Return strReplyAddress
        End Get
        Set(ByVal value As String)
            strReplyAddress = value
        End Set
    End Property
    Public Property Disclaimer() As String
        Get
            Return strDisclaimer
        End Get
        Set(ByVal value As String)
            strDisclaimer = value
        End Set
    End Property
    Public Property Signature() As String
        Get
            Return strSignature
        End Get
        Set(ByVal value As String)
            strSignature = value
        End Set
    End Property
    Public Property Message() As String
        Get
            Return strMessage
        End Get
        Set(ByVal value As String)
            strMessage = value
        End Set
    End Property
    Public Property Subject() As String
        Get
            Return strSubject
        End Get
        Set(ByVal value As String)
            strSubject = value
        End Set
    End Property
    Public Property SenderName() As String
        Get
            Return strSender
        End Get
        Set(ByVal value As String)
            strSender = value
        End Set
    End Property
    Public Property DaysSecond() As Integer
        Get
            Return intDaysSecond
        End Get
        Set(ByVal value As Integer)
            intDaysSecond = value
        End Set
    End Property
    Public Property DaysFirst() As Integer
        Get
            Return intDaysFirst
        End Get
        Set(ByVal value As Integer)
            intDaysFirst = value
        End Set
    End Property
    Public Property Workstation() As String
        Get
            Return strWorkstation
        End Get
        Set(ByVal value As String)
            strWorkstation = value
        End Set
    End Property

    Public Property SendTime() As DateTime
        Get
            Return dtSendTime
        End Get
        Set(ByVal value As DateTime)
            dtSendTime = value
        End Set
    End Property
    Public Property EmailEnabled() As Boolean
        Get
            Return blnEmailEnabled
        End Get
        Set(ByVal value As Boolean)
            blnEmailEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' Only the first row is read, and nothing is assigned if no row comes back or if column 0 of
    ''' that row is null. Column 0 serves only as that presence test; its value is never stored.
    ''' </summary>
    Public Sub GetEmailOptions()

        Const intOptions = 1325
        Dim sscString As String = myConsts.Statment(intOptions)
        Dim cmd As New SqlCommand(sscString, gConnection)
        cmd.CommandType = CommandType.Text

        Try
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If

            Dim dbRead As SqlDataReader = cmd.ExecuteReader()

            If dbRead.Read() Then
                If dbRead.IsDBNull(0) = False Then
                    With Me
                        ' Columns 1 and 2 are converted to Boolean and DateTime without a null
                        ' check. A null in either makes the conversion throw and sends control to
                        ' the Catch block, and any property already assigned keeps its new value.
                        .EmailEnabled = dbRead.GetValue(1)
                        .SendTime = dbRead.GetValue(2)
                        If dbRead.IsDBNull(3) = False Then
                            ' Inside the With block, an unqualified name such as Workstation and a
                            ' dotted one such as .DaysFirst both refer to this same instance, so
                            ' the mixed style does not change the result.
                            Workstation = dbRead.GetString(3)
                        Else
                            Workstation = ""
                        End If
                        ' A null day count is set to 0 rather than leaving the previous value in
                        ' place.
                        If dbRead.IsDBNull(4) = False Then
                            .DaysFirst = dbRead.GetValue(4)
                        Else
                            DaysFirst = 0
                        End If
                        If dbRead.IsDBNull(5) = False Then
                            DaysSecond = dbRead.GetValue(5)
                        Else
                            DaysSecond = 0
                        End If
                        If dbRead.IsDBNull(6) = False Then
                            .SenderName = dbRead.GetString(6)
                        Else
                            SenderName = ""
                        End If
                        If dbRead.IsDBNull(7) = False Then
                            .Subject = dbRead.GetString(7)
                        Else
                            Subject = ""
                        End If
                        If dbRead.IsDBNull(8) = False Then
                            .Message = dbRead.GetString(8)
                        Else
                            Message = ""
                        End If
                        If dbRead.IsDBNull(9) = False Then
                            .Signature = dbRead.GetString(9)
                        Else
                            Signature = ""
                        End If
                        If dbRead.IsDBNull(10) = False Then
                            .Disclaimer = dbRead.GetString(10)
                        Else
                            Disclaimer = ""
                        End If
                        ' AllowReply and ReplyAddress are filled independently, so a row may set
                        ' AllowReply to True while ReplyAddress is empty.
                        If dbRead.IsDBNull(11) = False Then
                            .AllowReply = dbRead.GetValue(11)
                        Else
                            AllowReply = False
                        End If
                        If dbRead.IsDBNull(12) = False Then
                            ReplyAddress = dbRead.GetString(12)
                        Else
                            .ReplyAddress = ""
                        End If
                        ' Column 13 is skipped. The license comes from column 14 and
                        ' IncludeResource from column 15, so the row must carry at least 16
                        ' columns or the reader throws an index error that ends in the Catch
                        ' block.
                        If dbRead.IsDBNull(14) = False Then
                            .EmailLicense = dbRead.GetString(14)
                        Else
                            EmailLicense = ""
                        End If
                        If dbRead.IsDBNull(15) = False Then
                            IncludeResource = dbRead.GetValue(15)
                        Else
                            IncludeResource = False
                        End If

                    End With
                End If
            End If
            ' On success the reader is closed before the connection, which releases the shared
            ' connection for the next command that uses it.
            dbRead.Close()
            cmd = Nothing

            gConnection.Close()
        Catch ex As Exception
            ' The error path clears the command and closes the connection before reporting, so the
            ' connection is already closed if CreateErrorEMailMessage throws.
            cmd = Nothing
            gConnection.Close()
            CreateErrorEMailMessage(myConsts.Statment(1410), ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub
    ''' <summary>
    ''' Overwrites only Subject, Message, Signature and Disclaimer from columns 2 to 5 of the first
    ''' row. Every other property keeps its current value, column 1 is never read, and column 0
    ''' again serves only as a presence check.
    ''' </summary>
    Public Sub GetEmailCampaignOptions(ByVal intCampId As Integer)

        Const intOptions = 1473
        ' The campaign id is appended to the statement text as decimal digits. For intCampId = 42
        ' the command text is the statement followed by 42, so the statement has to end where the
        ' id belongs.
        Dim sscString As String = myConsts.Statment(intOptions) & intCampId
        Dim cmd As New SqlCommand(sscString, gConnection)
        cmd.CommandType = CommandType.Text

        Try
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If

            Dim dbRead As SqlDataReader = cmd.ExecuteReader()

            If dbRead.Read() Then
                If dbRead.IsDBNull(0) = False Then
                    With Me
                        If dbRead.IsDBNull(2) = False Then
                            Subject = dbRead.GetString(2)
                        Else
                            Subject = ""
                        End If
                        If dbRead.IsDBNull(3) = False Then
                            .Message = dbRead.GetString(3)
                        Else
                            Message = ""
                        End If
                        If dbRead.IsDBNull(4) = False Then
                            .Signature = dbRead.GetString(4)
                        Else
                            Signature = ""
                        End If
                        If dbRead.IsDBNull(5) = False Then
                            .Disclaimer = dbRead.GetString(5)
                        Else
                            Disclaimer = ""
                        End If
                    End With

                End If
            End If
            dbRead.Close()
            cmd = Nothing

            gConnection.Close()
        Catch ex As Exception
            cmd = Nothing
            gConnection.Close()
            CreateErrorEMailMessage(myConsts.Statment(1600), ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub
End Class
