' Handles the main form's menu and status items: it switches and saves DevExpress skins, opens the
' zip code, tester and clock forms, and points the shared frmAlerts instance at one of four alert
' lists. It also runs a lookup through gConnection for txtCity and txtState when focus leaves
' them. Each GotFocus handler takes a snapshot that the matching Leave handler compares against,
' so the query runs only when the trimmed text has changed since focus arrived. The skin handlers
' write gstrDefaultSkin before calling SaveDefaultSkin, which saves whatever that field holds.
Imports DevExpress.Utils
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraSpellChecker.Parser
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraScheduler
Imports DevExpress.DXperience
Imports DevExpress.XtraBars
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' The skin chosen as the program's default, and the caption the clinical alerts start with.
    Private gstrDefaultSkin As String
    Private pblnAge65NotifyCaseMgmt As String = ""

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to them. cboCityZip and
    ''' cboCountyZip collect one value per lookup row, and txtZip and txtCounty each take a single
    ''' column value from those rows.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents cboCityZip As System.Windows.Forms.ComboBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents cboCountyZip As System.Windows.Forms.ComboBox
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents cboSchool As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox

#Region "Set System Clock (across the network"

    ''' <summary>
    ''' Only the exact text "1" opens the clock dialog. It is prefilled with dteStartTime converted
    ''' by CStr and shown modally, so this form waits until the dialog closes.
    ''' </summary>
    Private Sub cboSchool_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSchool.SelectedIndexChanged
        If cboSchool.Text = "1" Then

            frmExternalApplicationSetTime.txtTime.Text = CStr(dteStartTime)
            frmExternalApplicationSetTime.lblTitle.Text = " Set date/time on this computer."
            Dim r As DialogResult = frmExternalApplicationSetTime.ShowDialog()

        End If

    End Sub

#End Region '************************************** SET SYSTEM CLOCK

#Region "FORM PREPARATION"


    Private Sub btnmanageschedule_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barManageSchedule.ItemClick
        frmTester.Show()
    End Sub

    ''' <summary>
    ''' Each fixed skin item applies its skin and sets gstrDefaultSkin before SaveDefaultSkin, which
    ''' reads that field. It then reruns OptimizeDevXColors on this form so the colors follow the
    ''' new skin.
    ''' </summary>
    Private Sub btnLookAndFeel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barBlackGlossLookAndFeel.ItemClick
        DefaultLookAndFeel1.LookAndFeel.SkinName = "Dark Side"
        gstrDefaultSkin = "Dark Side" 'set default skin
        SaveDefaultSkin() 'default skin
        OptimizeDevXColors(Me)
    End Sub

    Private Sub btnBlueRoyaleLookAndFeel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbThemeBlue2.ItemClick
        DefaultLookAndFeel1.LookAndFeel.SkinName = "Blue"
        gstrDefaultSkin = "Blue" 'set default skin
        SaveDefaultSkin() 'default skin
        OptimizeDevXColors(Me)
    End Sub

    Private Sub btnGlassLookAndFeel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barWhiteGlossLookAndFeel.ItemClick
        ' Unlike the neighbouring skin items, this one leaves gstrDefaultSkin and the saved
        ' setting untouched, so only the current look changes.
        DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2010 Black"
        OptimizeDevXColors(Me)
    End Sub

    Private Sub btnBlueRoyaleAxisLookAndFeel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barBlueRoyaleAxisLookandFeel.ItemClick
        DefaultLookAndFeel1.LookAndFeel.SkinName = "Liquid Sky"
        gstrDefaultSkin = "Liquid Sky" 'set default skin
        SaveDefaultSkin() 'default skin
        OptimizeDevXColors(Me)
    End Sub

    Private Sub btnTheaterLookAndFeel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barTheaterLookAndFeel.ItemClick
        DefaultLookAndFeel1.LookAndFeel.SkinName = "Sharp Plus"
        gstrDefaultSkin = "Sharp Plus" 'set default skin
        SaveDefaultSkin() 'default skin
        OptimizeDevXColors(Me)
    End Sub

    Private Sub btnZipCodes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbZipCodes.ItemClick
        ' Here frmZipCodes opens modeless, after FormAlreadyOpen. btnAddZipCode and SimpleButton1
        ' open the same default instance with ShowDialog.
        FormAlreadyOpen(frmZipCodes, False)
        Me.Cursor = Cursors.WaitCursor
        frmZipCodes.Show()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnPatientTrackingAlerts_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles statusAlertsAppointments.ItemClick
        ' All four alert items reuse frmAlerts. Each rewrites lblAlertDescription and LabelControl1 and loads
        ' its own list, so the last item clicked decides what the form shows.
        FormAlreadyOpen(frmAlerts, True)
        Me.Cursor = Cursors.WaitCursor
        frmAlerts.Show()
        frmAlerts.lblAlertDescription.Text = "Today's "
        frmAlerts.txtSource.Text = "Appointments" ' the list its Update reloads
        frmAlerts.GetAppointmentAlerts()
        frmAlerts.LabelControl1.Text = "Appointment Alerts"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnPatientClinicalAlerts_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles statusAlertsPatient.ItemClick
        FormAlreadyOpen(frmAlerts, True)
        Me.Cursor = Cursors.WaitCursor
        frmAlerts.Show()
        frmAlerts.lblAlertDescription.Text = "Today's Patients' "
        frmAlerts.txtSource.Text = "Patients" ' the list its Update reloads
        frmAlerts.GetPatientAlerts()
        ' The alert type column is made read-only only here. The other alert items do not reset it,
        ' so it stays read-only after switching lists.
        frmAlerts.dgvAlerts.Columns("colAlertType").ReadOnly = True
        ' The prefix field and the fixed text are joined with no separator, so any prefix must
        ' carry its own trailing space.
        frmAlerts.LabelControl1.Text = (pblnAge65NotifyCaseMgmt & "Patient Clinical Alerts")
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnGeneralAlerts_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles statusAlertsGeneral.ItemClick
        FormAlreadyOpen(frmAlerts, True)
        Me.Cursor = Cursors.WaitCursor
        frmAlerts.Show()
        frmAlerts.lblAlertDescription.Text = "All General "
        frmAlerts.txtSource.Text = "General" ' the list its Update reloads
        frmAlerts.GetGeneralAlerts()
        frmAlerts.LabelControl1.Text = "General Alerts"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnUserAlerts_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles statusAlertsUser.ItemClick

        FormAlreadyOpen(frmAlerts, True)
        Me.Cursor = Cursors.WaitCursor
        frmAlerts.Show()
        frmAlerts.lblAlertDescription.Text = "My "
        frmAlerts.txtSource.Text = "User" ' the list its Update reloads
        frmAlerts.GetUserAlerts()
        frmAlerts.LabelControl1.Text = "My Alerts"
        Me.Cursor = Cursors.Default
    End Sub

#End Region 'form preparation

#Region "ZIP-CITY-COUNTY"

    ''' <summary>
    ''' Snapshot of the text on arrival, which txtCity_Leave compares with cityCounty1 to skip an
    ''' unchanged lookup. The same text goes to mDataCenter.p_TextCityCounty, which
    ''' txtState_GotFocus also overwrites.
    ''' </summary>
    Private Sub txtCity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.GotFocus
        mDataCenter.p_TextCityCounty = Me.txtCity.Text 'global var
        cityCounty1 = txtCity.Text
    End Sub

    ''' <summary>
    ''' Only GotFocus writes this field. It is not refreshed after a lookup.
    ''' </summary>
    Private cityCounty1 As String

    Private Sub txtCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCity.KeyDown
        TextKeyDown(txtCity, e)

        ' Enter runs the lookup at once. The snapshot stays as it was, so leaving the box
        ' afterwards with the same changed text runs the lookup a second time.
        If e.KeyCode = Keys.Enter Then Call txtCity_Leave(sender, e)
    End Sub

    Private Sub txtCity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.Leave
        Dim oAdapter As SqlDataReader
        Dim scmd As String
        Dim osqlcmd As SqlCommand

        ' Both sides are trimmed, so spaces alone do not count as a change. For example, arrival
        ' text "Akron" and current text " Akron " exit here.
        If Trim(txtCity.Text) = Trim(cityCounty1) Then
            Exit Sub
        End If

        ' The list is cleared before the query, so a failing query leaves it empty.
        cboCityZip.Items.Clear()
        scmd = "SELECT Alphabetical FROM sSchools WHERE School Like "
        Try
            osqlcmd = New SqlCommand(scmd, gConnection)
            Dim oParam As SqlParameter = osqlcmd.Parameters.AddWithValue("@School", Trim(txtCity.Text))
            osqlcmd.CommandType = CommandType.StoredProcedure
            ' The shared connection is opened only when it is closed. The Close after the Try runs
            ' in every case, even if the connection was already open on entry.
            If gConnection.State = ConnectionState.Closed Then
                osqlcmd.Connection.Open()
            End If

            oAdapter = osqlcmd.ExecuteReader
            ' Each row adds its column 7 value to cboCityZip, while txtZip is overwritten on every
            ' row. With three rows, txtZip ends with the third row's column 3; with no rows, it
            ' keeps its earlier text.
            While oAdapter.Read
                With Me
                    Dim i As Integer = Me.cboCityZip.Items.Add("" + oAdapter.GetValue(7))
                    Me.txtZip.Text = ("" + oAdapter.GetValue(3))  'The number represents the values in sschools

                End With
            End While
            oAdapter.Close()
        Catch ex As Exception
            ' Errors are reported through CreateErrorEMailMessage under the tag
            ' btnSchoolSearch_Leave and not rethrown, so focus still moves on.
            CreateErrorEMailMessage(Me, "btnSchoolSearch_Leave--Error loading record. ", ex.Message, True, "")

        End Try

        gConnection.Close()

        ' This runs after the query. A box cleared from non-blank text still queries first and
        ' only then empties txtZip.
        If Trim(txtCity.Text) = "" Then
            Me.txtZip.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Validated fires only when Validating did not cancel, so this clears any earlier error once
    ''' the text passes.
    ''' </summary>
    Private Sub txtCity_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.Validated
        Me.ErrorProvider1.SetError(txtCity, "")
    End Sub

    ''' <summary>
    ''' When focus moves, Validating fires after Leave, so the lookup has already run before this
    ''' check. Blank text is always accepted; non-blank text must pass Validate_Date.
    ''' </summary>
    Private Sub txtCity_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCity.Validating
        If Trim(Me.txtCity.Text) <> "" Then
            If Not Validate_Date(Me.txtCity.Text) Then
                e.Cancel = True  'stay on the focused control
                Me.txtCity.SelectAll()
                Me.ErrorProvider1.SetError(txtCity, "Please check data and try again.")
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Same snapshot pattern as txtCity, kept in cityCounty2.
    ''' </summary>
    Private Sub txtState_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtState.GotFocus
        mDataCenter.p_TextCityCounty = Me.txtState.Text

        cityCounty2 = txtState.Text
    End Sub

    Private cityCounty2 As String

    Private Sub txtState_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtState.KeyDown
        TextKeyDown(txtState, e)
        ' Same as txtCity: Enter calls the Leave handler directly, and a later real Leave can
        ' repeat the query.
        If e.KeyCode = Keys.Enter Then Call txtState_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Mirrors txtCity_Leave, but fills cboCountyZip and txtCounty and reports under the tag
    ''' btnCitySearch_Leave. It does not clear txtCounty when the box is blank.
    ''' </summary>
    Private Sub txtState_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtState.Leave
        Dim oAdapter As SqlDataReader
        Dim scmd As String
        Dim osqlcmd As SqlCommand

        If Trim(txtState.Text) = Trim(cityCounty2) Then
            Exit Sub
        End If

        cboCountyZip.Items.Clear()
        scmd = "SELECT Alphabetical FROM sSchools WHERE School Like "
        Try
            osqlcmd = New SqlCommand(scmd, gConnection)
            osqlcmd.Parameters.AddWithValue("@School", Trim(txtState.Text))
            osqlcmd.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then
                osqlcmd.Connection.Open()
            End If

            oAdapter = osqlcmd.ExecuteReader
            While oAdapter.Read
                With Me

                    Me.cboCountyZip.Items.Add("" + oAdapter.GetValue(7))
                    ' Overwritten on each row, so txtCounty ends with column 3 of the last row
                    ' read.
                    Me.txtCounty.Text = "" + oAdapter.GetValue(3)   'The number represents the values in sschools
                End With
            End While
            oAdapter.Close()
        Catch ex As Exception

            CreateErrorEMailMessage(Me, "btnCitySearch_Leave--Error loading record. ", ex.Message, True, "")

        End Try

        ' Closes the shared connection whether or not this handler opened it.
        gConnection.Close()
    End Sub

    Private Sub txtState_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtState.Validated
        Me.ErrorProvider1.SetError(txtState, "")
    End Sub

    ''' <summary>
    ''' Same rule as txtCity: non-blank text that is not a date keeps focus here, with the text
    ''' selected and an error shown.
    ''' </summary>
    Private Sub txtState_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtState.Validating
        If Trim(Me.txtState.Text) <> "" Then
            If Not Validate_Date(Me.txtState.Text) Then
                e.Cancel = True  'stay on the focused control
                Me.txtState.SelectAll()
                Me.ErrorProvider1.SetError(txtState, "Please check data and try again.")
            End If
        End If
    End Sub


    Private Sub btnZipLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddZipCode.Click
        ' Both zip buttons show frmZipCodes modally, so this form is blocked until it closes.
        Dim dr As DialogResult = frmZipCodes.ShowDialog()
    End Sub


    Private Sub btnSchool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        frmZipCodes.ShowDialog()
    End Sub

    ''' <summary>
    ''' The skin items carry the skin's name as their caption.
    ''' </summary>
    Private Sub bbThemeSkin_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbPlatinum.ItemClick, bbThemeAsphalt.ItemClick, bbThemeCaramel.ItemClick, bbThemeDefault.ItemClick, bbThemeImaginary.ItemClick, bbThemeLillian.ItemClick
        ' Six items share this handler. The caption must exactly match a registered skin name, and
        ' that same text is what gets saved as the default.
        DefaultLookAndFeel1.LookAndFeel.SkinName = e.Item.Caption
        gstrDefaultSkin = e.Item.Caption 'set default skin
        SaveDefaultSkin() 'default skin
        OptimizeDevXColors(Me)
    End Sub

    ''' <summary>
    ''' True when IsDate can read the text as a date in the current culture. A text like "Akron"
    ''' fails.
    ''' </summary>
    Private Function Validate_Date(ByVal text As String) As Boolean
        Return IsDate(text)
    End Function

    ' Keeps the default skin for the next start, under the key frmMain_Load sets the skin with.
    Private Sub SaveDefaultSkin()
        My.Settings.SetUserOverride(constDXSkinManagerSkinsCode, gstrDefaultSkin)
    End Sub

End Class
