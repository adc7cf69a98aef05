' Runs the main form's start-up sequence and fills its quick-pick list. On load it sends a
' heartbeat and error report to LANVILIN and reads the licence, then checks the configured
' task-pane row limit, restores the user's saved location, scheduler view and skin, and renames
' labels for service-delivery mode. It then fills the patient, insurer, selection and quick-click
' combos, refreshes the scheduler, counts missing invoices and stores two partition dates in
' fields. Most of the work talks to the database through the shared gConnection and reads settings
' from Initialisation. The SQL-connection timer stays off until the end of the load.
Imports Microsoft.Win32
Imports System.Net.Mail
Imports System.Text
Imports System.Data.Common
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' The service-delivery setting value, the settings key of the skin, and the form heading.
    Private Const cLocationParamSP As String = "SP"
    Private Const constDXSkinManagerSkinsCode As String = "DXSkinManagerSkinsCode"
    Private Const cUserBookingForm As String = "User Booking Form"
    ''' <summary>
    ''' Read once during load from Initialisation.IsHICAPSOn. When True, the two appointment-number
    ''' boxes are limited to 7 characters.
    ''' </summary>
    Private g_HICAPS_On As Boolean
    ''' <summary>
    ''' When True at the end of load, the scheduler is disabled, the booking, patient and
    ''' appointment panels are hidden, only the scheduler-only label is shown, and
    ''' TerminateApplication is called.
    ''' </summary>
    Private g_PlatinumPLUS_Scheduler_Only As Boolean
    ''' <summary>
    ''' Set to True during load just before LoadColors runs with the restored skin.
    ''' </summary>
    Private g_Reset As Boolean
    ''' <summary>
    ''' Both partition date strings are filled near the end of a load that gets past its earlier
    ''' steps, and are kept for the life of the form.
    ''' </summary>
    Private strPrevPartitionEndDate As String
    Private strPartitionPartition3_EndDate As String

    ''' <summary>
    ''' The SQL-connection timer is switched off first and on again at the very end, so its ticks
    ''' cannot run while the form is only half set up.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '--- Disable timer
        tmrCheckSQLConnection.Enabled = False

        Dim intMaxRowsIntoTaskPaneOnStartup As Integer
        Dim objClsLic As clsProgLic

        '--- Send heartbeat
        If Initialisation.IsEnterpriseSendMail() Then
            Call SendHeartBeatToLANVILIN()
        End If

        ' The licence is read before anything that depends on the user profile or the database
        ' lists.
        objClsLic = New clsProgLic
        objClsLic.GetLicenseInformation()

        ' The deferred mail queue is only sent when LANVILINMailInALoop returns False.
        If Not LANVILINMailInALoop() Then
            DeferredSendingQueue()
        End If

        intMaxRowsIntoTaskPaneOnStartup = Initialisation.GetMaxRowsIntoTaskPaneOnStartup()
        ' The configured row count must be at least the value GetMaxRowsIntoTaskPaneOnStartup
        ' returns. Otherwise the user is told, the application is terminated, and End stops the
        ' process at once.
        If Initialisation.MaxRowsIntoTaskPaneOnStartup < intMaxRowsIntoTaskPaneOnStartup Then
            MsgBox("The minimum value for 'maxRowsIntoTaskPaneOnStartup' parameter has to be 50 and not " + CStr(Initialisation.MaxRowsIntoTaskPaneOnStartup) + "." + vbNewLine + "This value should be set in the config file.", MsgBoxStyle.OkOnly)
            Initialisation.TerminateApplication()
            End
        End If

        Initialisation.AssignLetterToEditBookMarkels = False

        Dim strLocation As String = "", lngLocationID As Long = 0
        Dim Settings As clsUserProfile
        Dim i As Integer, intRowCount As Integer
        Settings = New clsUserProfile

        ' The current ColorScheme is stored as the user override for the skin setting before the
        ' profile's theme replaces it below.
        My.Settings.SetUserOverride(constDXSkinManagerSkinsCode, ColorScheme)
        ' The scheduler opens on the first day of the current month. For example, on the 17th it
        ' starts from the 1st of that month.
        SchedulerControl1.Start = New DateTime(DateTime.Now.Year, DateTime.Now.Month, 1)

        FormatForm(Me, tabPageScheduler)
        FormatForm(Me, tabPagePatientDetails)

        g_HICAPS_On = Initialisation.IsHICAPSOn()

        Try
            barStaticServiceDelivery.Caption = Initialisation.ServiceDelivery
            ' In SP mode, locations are always loaded with the scheduler.
            If Initialisation.ServiceDelivery = cLocationParamSP Then
                '--- Force to display locations with Scheduler
                LoadLocations(True)
            Else
                LoadLocations(False)
            End If

            '======================================================================================
            '--- load user profile 
            Settings.GetUserProfile(gLoginID)

            ' The location is restored in two steps. The text is set first, and index 0 is used
            ' when the profile has none. The loop then selects the first item whose text equals
            ' the saved location exactly. With no match, the earlier selection stays.
            ccLocation.SelectedText = Settings.Location
            If Settings.Location = Nothing Then
                ccLocation.SelectedIndex = 0
                txtLocationSearch.SelectAll()
            End If

            With ccLocation
                For i = 0 To .Properties.Items.Count - 1
                    If .Properties.Items.Item(i).ToString() = Settings.Location Then
                        .SelectedIndex = i
                        Exit For
                    End If
                Next
            End With

            ' The stored ActiveView number is cast straight to the scheduler view type. Each view
            ' then gets its own saved count of providers per page.
            SchedulerControl1.ActiveViewType = CType(Settings.ActiveView, DevExpress.XtraScheduler.SchedulerViewType)
            SchedulerControl1.DayView.ResourcesPerPage = Settings.DaysVisibleProviders
            SchedulerControl1.WeekView.ResourcesPerPage = Settings.WeekVisibleProviders
            SchedulerControl1.WorkWeekView.ResourcesPerPage = Settings.WorkWeekVisibleProviders
            SchedulerControl1.MonthView.ResourcesPerPage = Settings.MonthVisibleProviders
            SchedulerControl1.TimelineView.ResourcesPerPage = Settings.TimeLineVisibleProviders
            '======================================================================================
            'DX 10.2 Scheduler Color Theming 
            DxSkinManager1.LookAndFeel.SkinName = Settings.Theme
            ColorScheme = Settings.Theme
            ' An empty or missing profile theme falls back to a fixed default skin before the
            ' colours and form formatting are applied.
            If ColorScheme = Nothing Or ColorScheme = "" Then
                ColorScheme = "Codger Monochrome"
            End If
            DxSkinManager1.LookAndFeel.SkinName = ColorScheme
            g_Reset = True
            LoadColors()
            FormatForm(Me)
            If ColorScheme = Nothing Or ColorScheme = "" Then
                DxSkinManager1.LookAndFeel.SkinName = "Codger Monochrome"
                ColorScheme = "Office 2010 Black"
                LoadColors()
                FormatForm(Me)
                SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.WorkWeek
            End If

            LoadCategoryColors()

            If Initialisation.LocationParameter = cLocationParamSP Then
                lblLocations.Text = "Service Delivery Location(s)"
                lblServiceDelivery.Text = "Service Delivery"
                lblProject.Text = "Project (Service Delivery Location)"
                barCheckServiceBooking.Caption = "Booking is for a Service Day or Service Location"
                barFilterDisplay.Caption = "Filtered by Service Day/Location"
                grpServiceDay.Text = " Service Day  "

                barDateColumn.Caption = "Delivery"
                grpDeliveryInformation.Text = "Delivery Information"
                lblDeliveryStatus.Text = "Delivery Status"
                i = 0
                ' The index i counts only the tabs that are kept. Removing a tab shifts the later
                ' ones down, so i is not advanced after a removal.
                For Each individualTab As Object In tabPatientInformation.TabPages
                    If individualTab.Name = "tabPagePathology" Or individualTab.Name = "tabPageRadiology" Then
                        tabPatientInformation.Controls.Remove(tabPatientInformation.TabPages(i))
                    Else
                        i = i + 1
                    End If
                Next

                '--- Rename columns (Service Day)
                lblStatus.Text = "Delivery Status"
                ' Columns are renamed by position, so this depends on Service Day and date/time
                ' being grid columns 1 and 2.
                gridViewAppointments.Columns(1).Caption = "Service Day"
                gridViewAppointments.Columns(2).Caption = "Day, Date & Time"

                ' DateColumnName feeds the filter tooltip. In SP mode that reads "Current filter
                ' is the Delivery.".
                Initialisation.DateColumnName = "Delivery"

                'ToolTip change in order to display the correct value for Display Filter for Project
                barFilterDisplay.SuperTip.Items.Clear()
                barFilterDisplay.SuperTip.Items.Add("Current filter is the " & Initialisation.DateColumnName & ".")

            Else
                Initialisation.DateColumnName = "Activity Date"
            End If

            '--- Form Heading
            clsGeneral.ResetColorThemingLabel()
            clsGeneral.FormatControlsForColorThemingLabel(Me, cUserBookingForm)

            '--- Patients
            FillPatientComboBox()
            cboPatient.SelectedIndex = 0
            ' The Extended tab's insurers: a blank entry (ID 0), then the insurance companies, as the company save refills them.
            cboPrimaryInsuranceCompany.Items.Add(New Combo_Item(0, ""))
            FillComboBox(cboPrimaryInsuranceCompany, "tblInsuranceCo", 0)
            cboSecondaryInsuranceCompany.Items.Add(New Combo_Item(0, ""))
            FillComboBox(cboSecondaryInsuranceCompany, "tblInsuranceCo", 0)
            ' Each of the six selection combos gets an entry with ID 0 and empty text. The value
            ' "-1" is then compared with each item's ToString(). Unless one matches, defaultIndex
            ' 0 is selected, which is the new entry when the combo was empty before.
            strLocation = "" : lngLocationID = 0
            cboSelection1.Items.Add(New Combo_Item(lngLocationID, strLocation))
            combo_selectitem(cboSelection1, "-1", 0)
            strLocation = "" : lngLocationID = 0
            cboSelection2.Items.Add(New Combo_Item(lngLocationID, strLocation))
            combo_selectitem(cboSelection2, "-1", 0)
            strLocation = "" : lngLocationID = 0
            cboSelection3.Items.Add(New Combo_Item(lngLocationID, strLocation))
            combo_selectitem(cboSelection3, "-1", 0)
            strLocation = "" : lngLocationID = 0
            cboSelection4.Items.Add(New Combo_Item(lngLocationID, strLocation))
            combo_selectitem(cboSelection4, "-1", 0)
            strLocation = "" : lngLocationID = 0
            cboSelection5.Items.Add(New Combo_Item(lngLocationID, strLocation))
            combo_selectitem(cboSelection5, "-1", 0)
            strLocation = "" : lngLocationID = 0
            cboSelection6.Items.Add(New Combo_Item(lngLocationID, strLocation))
            combo_selectitem(cboSelection6, "-1", 0)

            FillComboBoxQuickClick()

            '---
            LoadCategoryColorsToContextMenu()

            ' The scheduler data is refreshed only after the location, view and category colours
            ' are set, and before the timeline and row-height changes are applied.
            RefreshSchedulerData()
            RefreshOptions()

            ChangeSchedulerToTimeline()
            ChangeSchedulerRowHeigh()
            SetCustomerOnBehalf()

            '--- Count invoices 
            intRowCount = CheckMissingInvoices()

            barStaticMissingInvoices.Caption = "Missing Invoices : " & intRowCount

            ' A positive count is shown in yellow on the McSkin skin and dark blue otherwise. Zero
            ' is shown in white on McSkin and black otherwise.
            If (intRowCount > 0) Then
                If ColorScheme = "McSkin" Then
                    barStaticMissingInvoices.Appearance.ForeColor = Color.Yellow
                Else
                    barStaticMissingInvoices.Appearance.ForeColor = Color.DarkBlue
                End If
            Else
                If ColorScheme = "McSkin" Then
                    barStaticMissingInvoices.Appearance.ForeColor = Color.White
                Else
                    barStaticMissingInvoices.Appearance.ForeColor = Color.Black
                End If
            End If

            strPrevPartitionEndDate = GetPrevPartitionBoundaryDate()
            strPartitionPartition3_EndDate = FetchPartitionOfActivityTableBasedOnPartitionScheme()

            ' Send errors to be sent to LANVILIN 
            SendErrorsToLANVILIN()

            ' End stops the process immediately. If either check is true, none of the later steps
            ' run, including the splash close and the timer restart.
            If Initialisation.DoWeHaveToShowPassword() Then
                End
            End If

            If Initialisation.CheckIfUserTriesToAccessScreenWithoutAuthorisation() Then
                End
            End If

#Region "Change for HICAPS - Appointment Number"
            If g_HICAPS_On Then
                txtNo1.MaxLength = 7
                txtNo2.MaxLength = 7
            End If
#End Region

            ' The splash closes only when the whole Try block succeeds. Any exception is reported
            ' through CreateErrorEMailMessage, and execution then carries on with the
            ' scheduler-only and timer steps below.
            My.Forms.frmSplash.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, "frmMain_Load", ex.Message, True, "")
        End Try

        If g_PlatinumPLUS_Scheduler_Only Then
            SchedulerControl1.Enabled = False
            panelBookingDetails.Visible = False
            panelPatientDetails.Visible = False
            panelAppointmentList.Visible = False
            ccLocation.Visible = False
            txtLocationSearch.Visible = False
            lblSchedulerOnly.Visible = True

            Initialisation.TerminateApplication()
        End If

        If Initialisation.EnableAutoLogoutAfterAMinuteOfInactivity() Then
            StartAutoLogoutTimer()
        End If

        ' Both timers start only here, after every load step has run or been reported.
        tmrCheckSQLConnection.Enabled = True
        tmrMenuTimer.Enabled = True

        UpdateAvailable() ' offers the newer version the update page names
    End Sub

    ''' <summary>
    ''' Rebuilds cboQuickClick with an empty entry (ID 0), a fixed card entry (ID 1), and one entry
    ''' per category other than ACCOUNTS, sorted by name. Each category entry is keyed by its
    ''' CategoryID.
    ''' </summary>
    Public Sub FillComboBoxQuickClick()
        Dim cmdSQL As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim CategId As Long
        Dim CategName As String
        Dim SQL As String
        Dim strProvName As String

        SQL = "SELEct CategoryID,CategoryName, CategoryPrice from _tblCategory Where CategoryName <>'ACCOUNTS' ORDER BY CategoryName ASC"

        CategName = ""
        cmdSQL = New SqlClient.SqlCommand(SQL, gConnection)
        Try
            cboQuickClick.Items.Clear()
            CategId = 0
            cboQuickClick.Items.Add(New Combo_Item(CategId, ""))
            CategId = 1
            cboQuickClick.Items.Add(New Combo_Item(CategId, "AMERICAN EXPRESS"))
            cmdSQL.CommandType = System.Data.CommandType.Text
            ' The shared connection is opened only if it is closed. It is closed again on both the
            ' success and the error path.
            If gConnection.State = ConnectionState.Closed Then
                cmdSQL.Connection.Open()
            End If
            dr = cmdSQL.ExecuteReader()
            Do While dr.Read()
                strProvName = ""
                If Not dr.IsDBNull(1) Then
                    strProvName = strProvName & dr.GetString(1)
                    ' The name is padded to 25 characters so the price text lines up in one
                    ' column. The price is then shown in groups of 3, 3 and 4 characters, so
                    ' "0123456789" becomes "012 345 6789".
                    strProvName = strProvName.PadRight(25)
                    If Not dr.IsDBNull(2) Then
                        Try
                            strProvName = strProvName & dr.GetString(2).Substring(0, 3) & " " & dr.GetString(2).Substring(3, 3) & " " & dr.GetString(2).Substring(6, 4)
                        Catch
                            strProvName = strProvName
                        End Try
                    End If
                End If
                ' An entry is added even when CategoryName is null. Its text is then empty, but it
                ' still carries its CategoryID from column 0.
                CategId = dr.GetValue(0)
                cboQuickClick.Items.Add(New Combo_Item(CategId, strProvName))
            Loop
            dr.Close()
            cmdSQL = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "FillComboBoxQuickClick", ex.Message, True, "")
        End Try

    End Sub

    ' Selects the entry shown as value, or else the entry at defaultIndex.
    Private Sub combo_selectitem(ByVal combo As ComboBox, ByVal value As String, ByVal defaultIndex As Integer)
        For i As Integer = 0 To combo.Items.Count - 1
            If combo.Items(i).ToString() = value Then
                combo.SelectedIndex = i
                Exit Sub
            End If
        Next
        ' The first exact match wins. The default is applied only when it is a valid index;
        ' otherwise the current selection is left unchanged.
        If defaultIndex < combo.Items.Count Then combo.SelectedIndex = defaultIndex
    End Sub
End Class
