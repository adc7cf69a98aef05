' Loads contact rows into a grid and lets the user narrow them by date range or grid filters. It
' then either exports the rows the grid is showing to a report, or emails those contacts as blind
' copies for a chosen campaign. GetData or GetDataByAppointments rebind gcData, while
' GenerateReport and SendBCC read whatever rows gvData currently shows, so active grid filters
' decide who is reported on or emailed. Every database step shares gConnection, opening it when it
' is not open and closing it afterwards on both success and error. SendNewEmailCampaign stores
' SMTP settings and message parts in the form's fields, builds the body from campaign options and
' links, and sends one message through oSMTP.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports Microsoft.Reporting.WinForms
Imports OSSMTP_Plus
Imports DevExpress.Data.Filtering.Helpers

Public Class frmDataCenter

#Region " Declarations "

    ''' <summary>
    ''' ServerName, ServerPort, UserName and Password are set by SendNewEmailCampaign from parts 0,
    ''' 1, 2 and 3 of the pipe-separated license settings, then copied onto oSMTP.
    ''' </summary>
    Dim ServerName As String
    Dim UserName As String
    Dim Password As String
    Dim ServerPort As String
    ''' <summary>
    ''' DefaultFrom serves as sender, visible recipient and reply-to address at once; the contacts
    ''' travel only in the BCC list.
    ''' </summary>
    Dim DefaultFrom As String
    ''' <summary>
    ''' Subject, body, signature and disclaimer come from the selected campaign's options; sBody is
    ''' later extended with links, signature and disclaimer.
    ''' </summary>
    Dim sSubject As String
    Dim sBody As String
    Dim sSignature As String
    Dim sDisclaimer As String
    Dim LicenseEmailAccountProperties As String   'the decrypted information of license email...
    Dim LicenseEmailAccount As String
    Dim enableHyperlink As Boolean
    Dim hasClickThroughs As Boolean
    ''' <summary>
    ''' A fresh session is created for each send in SendNewEmailCampaign and released by
    ''' btnEmailCampaign_Click once sending ends.
    ''' </summary>
    Private WithEvents oSMTP As SMTPSession

#End Region

    ''' <summary>
    ''' The grid is filled before BestFitColumns so widths fit the loaded data; the row count is
    ''' appended to the caption set in the designer.
    ''' </summary>
    Private Sub frmDataCenter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetData()
        GetEmailCampaigns()
        ' Both pickers start at today, so switching to the date-range source without changing them
        ' shows only today's rows.
        dtStart.DateTime = Today.Date
        dtEnd.DateTime = Today.Date
        gvData.BestFitColumns()
        statusRecords.Caption += gvData.RowCount.ToString
    End Sub

    ''' <summary>
    ''' Lists every report row as a Combo_Item holding id and description; the combo is cleared
    ''' first so repeated calls do not duplicate entries.
    ''' </summary>
    Private Sub GetEmailCampaigns()

        Dim query As String = "select intId, strReportDescription from tblReports"
        Dim command As New SqlClient.SqlCommand(query, gConnection)
        Dim id As Integer
        Dim Description As String
        Dim readItems As SqlDataReader
        cboEmailCampaign.Properties.Items.Clear()
        Try
            With command
                .CommandType = CommandType.Text
                If gConnection.State = ConnectionState.Closed Then
                    .Connection.Open()
                End If
                readItems = .ExecuteReader()
            End With
            Do While readItems.Read
                Description = "" & readItems.GetString(1)
                id = readItems.GetValue(0)
                cboEmailCampaign.Properties.Items.Add(New Combo_Item(id, Description))
            Loop
            readItems.Close()
            command = Nothing
            ' Closing here leaves the connection closed, which the other methods expect, since
            ' they open it only when it is not already open.
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "frmDataCenter", ex.Message, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' Runs spDataCenter without parameters and binds its first result table to the grid; grid
    ''' columns are cleared first so the columns of the new source replace the old ones.
    ''' </summary>
    Public Sub GetData()
        Dim table As New DataTable
        Dim set1 As New DataSet
        Dim adapter As New SqlDataAdapter

        Dim sproc As String = "spDataCenter"

        'clear out table. Just in case. Otherwise populated twice
        gvData.Columns.Clear()
        table.Clear()
        set1.Clear()

        Try
            If gConnection.State <> ConnectionState.Open Then gConnection.Open()

            adapter.SelectCommand = New SqlCommand(sproc, gConnection)
            adapter.SelectCommand.CommandType = CommandType.StoredProcedure
            Dim nRecords As Integer = adapter.Fill(set1, "Table")
            adapter.Dispose()
            gConnection.Close()
            table = set1.Tables("Table")
            gcData.DataSource = table

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub GetDataByAppointments()
        Dim table As New DataTable
        Dim set1 As New DataSet
        Dim adapter As New SqlDataAdapter

        Dim sproc As String = "spDataCenterByDateRange"

        'clear out table. Just in case. Otherwise populated twice
        gvData.Columns.Clear()
        table.Clear()
        set1.Clear()
        Try
            Dim startDate As Date = dtStart.DateTime.Date
            ' The end day is joined with " 23:59:00" and converted back to a Date, so any picked
            ' end day becomes that day at 23:59:00, and rows up to the last minute of it are
            ' included.
            Dim endDate As Date = dtEnd.DateTime.Date & " 23:59:00"


            If gConnection.State <> ConnectionState.Open Then gConnection.Open()
            adapter.SelectCommand = New SqlCommand(sproc, gConnection)
            adapter.SelectCommand.CommandType = CommandType.StoredProcedure
            Dim param1 As SqlParameter = adapter.SelectCommand.Parameters.AddWithValue("@Start", startDate)
            Dim param2 As SqlParameter = adapter.SelectCommand.Parameters.AddWithValue("@End", endDate)

            Dim nRecords As Integer = adapter.Fill(set1, "Table")
            adapter.Dispose()

            gConnection.Close()

            table = set1.Tables("Table")
            gcData.DataSource = table

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' optAll chooses the unfiltered source; columns are fitted after reloading because each load
    ''' regenerates them.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        If optAll.Checked = True Then
            GetData()
        Else
            GetDataByAppointments()
        End If
        gvData.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Only "Export to Excel" does any work; the placeholder text is accepted by FieldEntered but
    ''' deliberately ignored.
    ''' </summary>
    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btnReport.Click
        If Not FieldEntered(cboReport, "Please make sure a valid report is selected.") Then Exit Sub
        Select Case cboReport.Text
            Case "Select Report..."
                'Do Nothing...
            Case "Export to Excel"
                GenerateReport(0)

        End Select
    End Sub

    ''' <summary>
    ''' False, after showing the message and selecting the control, when the control holds no text.
    ''' </summary>
    Private Function FieldEntered(ByVal ctl As Control, ByVal message As String) As Boolean
        ' Trim makes text consisting only of spaces count as empty.
        If Trim(ctl.Text) = "" Then
            MsgBox(message, MsgBoxStyle.Exclamation, Me.Text)
            ctl.Select()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds an IN list from the contact_id of each row gvData shows, queries vwDataCenter with it
    ''' and renders the result in frmReports through rptDataCenter; the id argument is overwritten
    ''' in the loop.
    ''' </summary>
    Private Sub GenerateReport(ByVal id As Integer)
        Cursor = Cursors.WaitCursor
        Dim dsData As DataSet
        Dim adData As SqlDataAdapter

        FormAlreadyOpen(frmReports, True)
        Try
            dsData = New DataSet
            adData = New SqlDataAdapter

            Dim TotalFilter As String = "contact_id in ("

            Dim x As Integer
            Dim conditionStart As Integer = 0
            Dim conditionEnd As Integer = gvData.DataRowCount - 1

            ' DataRowCount counts only data rows left after filtering, so hidden contacts are
            ' excluded.
            For x = conditionStart To conditionEnd
                If x > 0 Then
                    TotalFilter += ", "
                End If
                Dim val = gvData.GetRowCellValue(x, "contact_id")
                id = val.ToString
                TotalFilter &= id
            Next x

            ' With no visible rows the filter becomes "contact_id in (NULL)", which matches
            ' nothing and yields an empty report. Three rows with ids 4, 7 and 9 instead give
            ' "contact_id in (4, 7, 9)".
            If conditionEnd < 0 Then
                TotalFilter &= "NULL"
            End If
            TotalFilter += ")"
            Dim cmdFilter As String

            cmdFilter = "select * from vwDataCenter where " & TotalFilter

            dsData.Clear()
            dsData.Dispose()

            ' AddWithKey also brings primary-key information into the filled table.
            adData.MissingSchemaAction = MissingSchemaAction.AddWithKey
            adData.SelectCommand = New SqlCommand(cmdFilter, gConnection)

            ' This inner block guards only opening the connection; on failure it reports, restores
            ' the cursor and leaves before any report is shown.
            Try
                If gConnection.State <> ConnectionState.Open Then
                    gConnection.Open()
                End If
                adData.SelectCommand.CommandType = CommandType.Text

            Catch ex As Exception
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Cursor = Cursors.Default
                Exit Sub
            End Try

            Dim intRec As Integer = adData.Fill(dsData, "vwDataCenter")
            adData.Dispose()
            gConnection.Close()

            frmReports.Show()

            Dim rdsData As New ReportDataSource
            Dim rdsSignature As New ReportDataSource
            ' The name "Table" must match the dataset name defined in the embedded report, or the
            ' report finds no data.
            rdsData.Name = "Table"
            rdsData.Value = dsData.Tables("vwDataCenter")
            With frmReports.ReportViewer1.LocalReport
                .DataSources.Clear()
                .DataSources.Add(rdsData)

                .ReportEmbeddedResource = "Platinum.rptDataCenter.rdlc"
            End With
            frmReports.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            frmReports.ReportViewer1.RefreshReport()

        Catch ex As Exception
            gConnection.Close()
            Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        ' Reached after both success and the caught failure, so the wait cursor never stays on.
        Cursor = Cursors.Default

    End Sub

    Private Sub gvData_ColumnFilterChanged(sender As Object, e As EventArgs) Handles gvData.ColumnFilterChanged
        ' RowCount reflects the filtered view, so the status bar tracks the active filter.
        statusRecords.Caption = "Records: " + gvData.RowCount.ToString
    End Sub

    Private Sub btnEmailCampaign_Click(sender As Object, e As EventArgs) Handles btnEmailCampaign.Click
        If Not FieldEntered(cboEmailCampaign, "Please make sure a valid email campaign is selected.") Then Exit Sub

        Dim result As Integer = MsgBox("Are you sure you want to send a new email " & " to campaign " & cboEmailCampaign.Text & " sent to " & gvData.DataRowCount.ToString & " contacts?", vbYesNo, "Are you sure?")
        ' MsgBoxResult.No and DialogResult.No share the value 7, so this comparison detects the No
        ' button.
        If result = DialogResult.No Then
            Exit Sub
        Else
            ' Refresh paints the wait form before the send, which runs on the UI thread and blocks
            ' it.
            frmWait.Show()
            frmWait.Refresh()
            SendNewEmailCampaign()
            frmWait.Close()
            oSMTP = Nothing
        End If
    End Sub

    Private Sub SendNewEmailCampaign()
        oSMTP = New SMTPSession
        ' DirectCast needs the selected item to be a Combo_Item. GetEmailCampaigns only
        ' adds items of that type.
        Dim intCampId As Integer = DirectCast(cboEmailCampaign.SelectedItem, Combo_Item).Item_Value
        Dim emailOptions As New clsEmailOptions
        Dim _LicEmailAccountSettings() As String
        emailOptions.GetEmailOptions()
        DefaultFrom = "" & emailOptions.ReplyAddress
        LicenseEmailAccountProperties = "" & clsSecurity.DecryptString(emailOptions.EmailLicense, gEncryptionKey)
        ' Fewer than four parts makes an index below throw; the Catch then warns and leaves
        ' without sending. For example, "a|b|c" fails when reading part 3.
        _LicEmailAccountSettings = LicenseEmailAccountProperties.Split("|"c)
        Try
            ServerName = _LicEmailAccountSettings(0)
            ServerPort = _LicEmailAccountSettings(1)
            UserName = _LicEmailAccountSettings(2)
            Password = _LicEmailAccountSettings(3)
        Catch
            MsgBox("Email options are not set up within your license file, please contact dorvoTra customer support for assistance.", MsgBoxStyle.Exclamation, "Email Options")
            Exit Sub
        End Try

        ' A separate options object holds the campaign-specific texts for intCampId.
        Dim campaignOptions As New clsEmailOptions
        campaignOptions.GetEmailCampaignOptions(intCampId)
        sSubject = "" & campaignOptions.Subject
        sBody = "" & campaignOptions.Message
        sSignature = "" & campaignOptions.Signature
        sDisclaimer = "" & campaignOptions.Disclaimer


        'Check here to see if there is a link
        If HasHyperlink(intCampId) Then
            sBody = sBody + vbNewLine + vbNewLine + ConvertHyperlinks(intCampId) + vbNewLine + vbNewLine + sSignature + vbNewLine + sDisclaimer
        Else
            sBody = sBody + vbNewLine + vbNewLine + sSignature + vbNewLine + sDisclaimer
        End If

        Dim bcc As String
        bcc = "" & SendBCC()
        If bcc <> "" Then
            ' SendBCC ends every address with a comma, so the last character is dropped: "p1,p2,"
            ' becomes "p1,p2".
            bcc = bcc.Substring(0, Len(bcc) - 1).ToString
            With oSMTP
                .Server = ServerName
                .MailFrom = DefaultFrom
                .SendTo = DefaultFrom
                .BCC = bcc
                .Port = ServerPort
                .ReplyTo = DefaultFrom
                .MessageSubject = "" & sSubject
                .MessageText = "" & sBody
                .AuthenticationType = SMTPSession.authentication_type.AUTH_LOGIN
                .Username = "" & UserName
                .Password = Password
                .SendEmail()
            End With
        Else
            ' No non-empty addresses among the visible rows means nothing is sent.
            MsgBox("This ad hoc group has no contacts. Please add contacts to this list.", MsgBoxStyle.Exclamation, "No Contacts")
            Exit Sub
        End If
        Dim result As MsgBoxResult = MsgBox("Finished!")

    End Sub


    ''' <summary>
    ''' Turns each link row of the campaign into "text (link)" followed by a blank line. For
    ''' example, text "Offer" with link L gives "Offer (L)" plus two new lines. On error it returns
    ''' whatever was built before the failure.
    ''' </summary>
    Private Function ConvertHyperlinks(caID As Integer) As String
        Dim message As String = ""
        Dim query As String = "select strLinkText, strFullLink from vwEmailCampLinks where intCampaign_id = " & caID
        Dim command As New SqlClient.SqlCommand(query, gConnection)
        Dim readItems As SqlDataReader

        Try
            With command
                .CommandType = CommandType.Text
                If gConnection.State = ConnectionState.Closed Then
                    .Connection.Open()
                End If
                readItems = .ExecuteReader()
            End With
            Do While readItems.Read
                'Converts original text to links: text(link)
                message += readItems.GetValue(0) & " (" & readItems.GetValue(1) & ")" + vbNewLine + vbNewLine
            Loop
            readItems.Close()
            command = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "Error converting hyperlinks", ex.Message, True, "")
        End Try

        Return message
    End Function

    ''' <summary>
    ''' Reads column 16 of every visible data row, skips blank values and appends each remaining
    ''' value followed by a comma; it returns an empty string when none remain.
    ''' </summary>
    Private Function SendBCC() As Object

        Dim bccList As Object = ""
        'Check pins...
        Dim row As DataRow
        Dim pin As String = ""



        For i As Integer = 0 To gvData.DataRowCount - 1 Step 1
            row = gvData.GetDataRow(i)
            pin = "" & row(16)
            If pin <> "" Then
                bccList += pin + ","
            End If
        Next

        Return bccList

    End Function


    ''' <summary>
    ''' Counts link rows for the campaign, and any count above zero means links exist. If the query
    ''' fails, the error is reported and the function ends without a Return, so the caller gets
    ''' False and the body is built without links.
    ''' </summary>
    Public Function HasHyperlink(intCampId As Integer) As Boolean
        Dim strSQL As String = "select top (1) count(intCampaign_id) as id from vwEmailCampLinks where intCampaign_id = " & intCampId
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim hasLink As Integer
            Dim cmd As SqlCommand = New SqlCommand(strSQL, gConnection)
            cmd.CommandType = CommandType.Text

            hasLink = cmd.ExecuteScalar()
            cmd = Nothing
            gConnection.Close()

            If hasLink > 0 Then
                Return True
            Else : Return False
            End If
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "error checking if hyperlink is present", ex.Message, True, "")
        End Try
    End Function


End Class
