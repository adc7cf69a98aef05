' Collects a date range, month and day count, then runs the report named by txtSource.Text and
' closes. The label reports each run a stored procedure on the shared gConnection, fill a table
' and bind five Labels fields to its columns before showing a preview. The connection is closed
' after each fill or failure. The alert, lost-patient, day and reminder branches hand off to
' routines defined elsewhere.
Imports DevExpress.XtraReports
Imports DevExpress.XtraEditors

Public Class frmReportDates
    ''' <summary>
    ''' Dataset and adapter used only by PrintCharity; the other label reports build their own table
    ''' and adapter for each run.
    ''' </summary>
    Dim dsData As New DataSet
    Dim daData As New SqlClient.SqlDataAdapter

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim dFromDate As Date
        Dim dToDate As Date

        ' Appends a time to the picked dates' text, making From midnight and To 11:59 PM, so the
        ' range covers the whole of its last day.
        dFromDate = CDate(deFrom.DateTime & " 12:00AM")
        dToDate = CDate(deTo.DateTime & " 11:59PM")

        ' Exact text match; a source with no matching Case runs nothing, and the form still
        ' closes.
        Select Case (txtSource.Text)
            Case "frmOVBilling"
                PrintBilling(dFromDate, dToDate, "OV")
            Case "frmIPBillings"
                PrintBilling(dFromDate, dToDate, "IP")
            Case "frmARBilling"
                PrintCommunity(dFromDate, dToDate, "AR")
            Case "Print Billing"
                PrintCommunity(dFromDate, dToDate, "IP")
            Case "Print Community"
                PrintCommunity(dFromDate, dToDate, "CNSSDIP")
            Case "Print Gene"
                ' The Gene and Charity reports filter by the month picked in cboMonth and ignore
                ' the date range.
                PrintGene(GetMonthNumber(cboMonth.Text))
            Case "Print Charity"
                PrintCharity()
            Case "User Alerts"
                ' The three alert reports differ only in the resource string passed.
                ShowAlertsReport(dFromDate, dToDate, StringResources.GetString(136757))
            Case "General Alerts"
                ShowAlertsReport(dFromDate, dToDate, StringResources.GetString(211495))
            Case "Appointment Alerts"
                ShowAlertsReport(dFromDate, dToDate, StringResources.GetString(52141))
            Case "Grab Lost"
                ShowLostPatientsReport(dFromDate, dToDate)
            Case "Report Days"
                ' The calendar's day view shows the number of days typed from the From day, loads
                ' them, and its day print prints them.
                frmMain.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Day
                ' Val reads the leading digits of the text, so "3 days" gives 3 and empty or
                ' non-numeric text gives 0.
                frmMain.SchedulerControl1.DayView.DayCount = CInt(Val(txtDays.Text))
                frmMain.SchedulerControl1.Start = dFromDate
                frmMain.SchedulerControl1.Refresh()
                frmMain.ShowDayReport()
            Case "Re Send Reminders"
                FormAlreadyOpen(frmEmail, True)
                frmEmail.Show()
        End Select
        ' Runs after every branch, so the form closes once any report is shown or the source is
        ' unmatched.
        Me.Close()
    End Sub

    Private Sub PrintCharity()
        ' Empties rows from an earlier run so this fill into CHARITY starts from no rows.
        dsData.Clear()
        dsData.Dispose()
        daData.SelectCommand = New SqlClient.SqlCommand("rs_Charity", gConnection)

        Dim intMonth As Integer = GetMonthNumber(cboMonth.Text)

        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            daData.SelectCommand.CommandType = CommandType.StoredProcedure

            Dim In4 As SqlClient.SqlParameter = daData.SelectCommand.Parameters.AddWithValue("@Month", intMonth)

            ' The procedure must return the Name, FullAddress, CityStateZip, AccountNo and
            ' AdmitDate columns bound below.
            daData.Fill(dsData, "CHARITY")
            daData.Dispose()
            gConnection.Close()

            Dim xrReport As New Labels
            xrReport.DataSource = dsData
            xrReport.XrLabel34.DataBindings.Add("Text", xrReport.DataSource, "Name")
            xrReport.XrLabel50.DataBindings.Add("Text", xrReport.DataSource, "FullAddress")
            xrReport.XrLabel19.DataBindings.Add("Text", xrReport.DataSource, "CityStateZip")
            xrReport.XrLabel18.DataBindings.Add("Text", xrReport.DataSource, "AccountNo")
            xrReport.XrLabel30.DataBindings.Add("Text", xrReport.DataSource, "AdmitDate")
            xrReport.ShowPreview()
        Catch ex As Exception
            ' Closes the shared connection on failure as well, so later reports start from a
            ' closed state.
            gConnection.Close()
            Select Case (ex.Message)
                Case Else
                    MsgBox(ex.Message)
            End Select
        End Try
    End Sub

    ' The billing, community and gene runs print the same labels as PrintCharity, from the stored
    ' procedure of their name.
    Private Sub PrintBilling(ByVal dFromDate As Date, ByVal dToDate As Date, ByVal sType As String)
        PrintLabels("rs_Billing", "@FromDate", dFromDate, "@ToDate", dToDate, "@Type", sType)
    End Sub

    Private Sub PrintCommunity(ByVal dFromDate As Date, ByVal dToDate As Date, ByVal sType As String)
        PrintLabels("rs_Community", "@FromDate", dFromDate, "@ToDate", dToDate, "@Type", sType)
    End Sub

    Private Sub PrintGene(ByVal intMonth As Integer)
        PrintLabels("rs_Gene", "@Month", intMonth)
    End Sub

    ''' <summary>
    ''' nameValues holds parameter name and value pairs; six items give parameters at i = 0, 2 and
    ''' 4, and a trailing unpaired item is skipped.
    ''' </summary>
    Private Sub PrintLabels(ByVal sProc As String, ByVal ParamArray nameValues() As Object)
        Dim dtData As New DataTable
        Dim da As New SqlClient.SqlDataAdapter(sProc, gConnection)
        da.SelectCommand.CommandType = CommandType.StoredProcedure
        For i As Integer = 0 To nameValues.Length - 2 Step 2
            da.SelectCommand.Parameters.AddWithValue(nameValues(i), nameValues(i + 1))
        Next
        Try
            ' Fill opens a closed connection and closes it again; the explicit Close also covers a
            ' connection left open elsewhere.
            da.Fill(dtData)
            gConnection.Close()
            Dim xrReport As New Labels
            xrReport.DataSource = dtData
            ' Same five bindings as PrintCharity, so each procedure must return these column
            ' names.
            xrReport.XrLabel34.DataBindings.Add("Text", dtData, "Name")
            xrReport.XrLabel50.DataBindings.Add("Text", dtData, "FullAddress")
            xrReport.XrLabel19.DataBindings.Add("Text", dtData, "CityStateZip")
            xrReport.XrLabel18.DataBindings.Add("Text", dtData, "AccountNo")
            xrReport.XrLabel30.DataBindings.Add("Text", dtData, "AdmitDate")
            xrReport.ShowPreview()
        Catch ex As Exception
            gConnection.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a full English month name into 1 to 12, such as "March" to 3; unmatched or empty text
    ''' returns the Integer default of 0.
    ''' </summary>
    Private Function GetMonthNumber(ByVal sMonth As String) As Integer
        Select Case (sMonth)
            Case "January"
                Return 1
            Case "February"
                Return 2
            Case "March"
                Return 3
            Case "April"
                Return 4
            Case "May"
                Return 5
            Case "June"
                Return 6
            Case "July"
                Return 7
            Case "August"
                Return 8
            Case "September"
                Return 9
            Case "October"
                Return 10
            Case "November"
                Return 11
            Case "December"
                Return 12
        End Select
    End Function

    Private Sub deFrom_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deFrom.EditValueChanged
        ' Keeps To no earlier than From: picking From on the 10th with To on the 5th moves To to
        ' the 10th. Changing To is not checked here.
        If deFrom.DateTime > deTo.DateTime Then
            deTo.DateTime = deFrom.DateTime
        End If
    End Sub

    Private Sub frmReportDates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
