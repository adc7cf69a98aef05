' Loads one row of settings from a stored procedure into this form's option controls, and turns
' the weekday checkboxes back into a seven-character day mask. loadpatlim20 fills the
' dtpatlim20_clear DataSet through da20 on the shared gConnection, closes the connection, then
' copies the first row's columns into the controls. getdays writes the same layout that
' loadpatlim20 reads from the "Days" column: Monday first, one "1" or "0" per day. Load failures
' that escape the inner Try blocks are passed to CreateErrorEMailMessage.
Partial Public Class frmOptions
    Inherits Form

    Private Sub loadpatlim20()
        Dim daysnum As String = ""
        ' Clearing drops the tables from any earlier load, so the Fill below starts from an empty
        ' set and creates a fresh table named SQL.dtp.
        dtpatlim20_clear.Clear()
        dtpatlim20_clear.Dispose()
        da20.SelectCommand = New SqlClient.SqlCommand(SQL.getmod20days, gConnection)
        Try
            ' The connection is opened only when it is not already open, and it is closed again
            ' right after Fill; the row is then read from the in-memory table.
            If (gConnection.State <> ConnectionState.Open) Then
                gConnection.Open()
            End If
            da20.SelectCommand.CommandType = CommandType.StoredProcedure
            Dim Records0 As Integer = da20.Fill(dtpatlim20_clear, SQL.dtp)
            da20.Dispose()
            gConnection.Close()
            Dim dt As DataTable = dtpatlim20_clear.Tables(SQL.dtp)
            ' With no rows returned, every control keeps whatever value it already had.
            If dt.Rows.Count > 0 Then
                dtPLfrom20.Value = dt.Rows(0)("PLfromdate")
                dtPLto20.Value = dt.Rows(0)("PLtodate")
                dtPLfrom220.Value = dt.Rows(0)("PL2fromdate")
                dtPLto220.Value = dt.Rows(0)("PL2todate")
                txtpraClinicName.Text = dt.Rows(0)("praclinicname")
                ' Each character of Days drives one checkbox, Monday at index 0 through Sunday at
                ' index 6, so "1111100" checks Monday to Friday only. A value shorter than seven
                ' characters makes Substring throw, which jumps to the outer Catch and leaves all
                ' later controls unloaded.
                daysnum = "" + dt.Rows(0)("Days")
                cbdaymon20.Checked = IIf(daysnum.Substring(0, 1).ToString = "1", True, False)
                cbdaytue20.Checked = IIf(daysnum.Substring(1, 1).ToString = "1", True, False)
                cbdaywed20.Checked = IIf(daysnum.Substring(2, 1).ToString = "1", True, False)
                cbdaythu20.Checked = IIf(daysnum.Substring(3, 1).ToString = "1", True, False)
                cbdayfri20.Checked = IIf(daysnum.Substring(4, 1).ToString = "1", True, False)
                cbdaysat20.Checked = IIf(daysnum.Substring(5, 1).ToString = "1", True, False)
                cbdaysun20.Checked = IIf(daysnum.Substring(6, 1).ToString = "1", True, False)
                chk20recare.Checked = dt.Rows(0)("chk20reCare")
                chk20shc.Checked = dt.Rows(0)("chk20SHC")
                cbdrawmin20.Text = "" & dt.Rows(0)("drawmin20")
                chkdrawmin01_20.Checked = dt.Rows(0)("drawmin01_20")
                cbagechild20.Text = "" & dt.Rows(0)("agechild20")
                chkdrawmin02_20.Checked = dt.Rows(0)("drawmin02_20")
                txtdrawinfo20.Text = dt.Rows(0)("drawinfo20")
                chkdrawmin01_20.Checked = dt.Rows(0)("drawmin01_20")
                cbagechild20.Text = "" & dt.Rows(0)("agechild20")
                ' Only the exact text "Type 2" selects the second radio button; any other value
                ' falls back to Type 1.
                Select Case dt.Rows(0)("drawtype20")
                    Case "Type 1"
                        rddrawtype1_20.Checked = True
                    Case "Type 2"
                        rddrawtype2_20.Checked = True
                    Case Else
                        rddrawtype1_20.Checked = True
                End Select
                chkhctype20.Checked = dt.Rows(0)("hctype20")
                chklimitperhc20.Checked = dt.Rows(0)("limitperhc20")
                ' Each cc column holds a packed ARGB integer; cc1 to cc16 fill custom colour slots
                ' 0 to 15 in order.
                pbcolor20.Properties.CustomColors(0) = Color.FromArgb(dt.Rows(0)("cc1"))
                pbcolor20.Properties.CustomColors(1) = Color.FromArgb(dt.Rows(0)("cc2"))
                pbcolor20.Properties.CustomColors(2) = Color.FromArgb(dt.Rows(0)("cc3"))
                pbcolor20.Properties.CustomColors(3) = Color.FromArgb(dt.Rows(0)("cc4"))
                pbcolor20.Properties.CustomColors(4) = Color.FromArgb(dt.Rows(0)("cc5"))
                pbcolor20.Properties.CustomColors(5) = Color.FromArgb(dt.Rows(0)("cc6"))
                pbcolor20.Properties.CustomColors(6) = Color.FromArgb(dt.Rows(0)("cc7"))
                pbcolor20.Properties.CustomColors(7) = Color.FromArgb(dt.Rows(0)("cc8"))
                pbcolor20.Properties.CustomColors(8) = Color.FromArgb(dt.Rows(0)("cc9"))
                pbcolor20.Properties.CustomColors(9) = Color.FromArgb(dt.Rows(0)("cc10"))
                pbcolor20.Properties.CustomColors(10) = Color.FromArgb(dt.Rows(0)("cc11"))
                pbcolor20.Properties.CustomColors(11) = Color.FromArgb(dt.Rows(0)("cc12"))
                pbcolor20.Properties.CustomColors(12) = Color.FromArgb(dt.Rows(0)("cc13"))
                pbcolor20.Properties.CustomColors(13) = Color.FromArgb(dt.Rows(0)("cc14"))
                pbcolor20.Properties.CustomColors(14) = Color.FromArgb(dt.Rows(0)("cc15"))
                pbcolor20.Properties.CustomColors(15) = Color.FromArgb(dt.Rows(0)("cc16"))
                ' Only the Else branch, for a value that is neither "30 Minutes" nor "15 Minutes",
                ' enables the three dependent controls; the other two cases leave their Enabled
                ' state unchanged.
                Select Case dt.Rows(0)("pl20scheduleset")
                    Case "30 Minutes"
                        rdpl3020.Checked = True
                    Case "15 Minutes"
                        rdpl1520.Checked = True
                    Case Else
                        rdpl2020.Checked = True
                        ssrangefrom20.Enabled = True
                        sstimestart20.Enabled = True
                        rdminute20.Enabled = True
                End Select
                ' These checked states are loaded whether or not the schedule branch above enabled
                ' the controls.
                sstimestart20.Checked = dt.Rows(0)("chkpl220namestart")
                rdminute20.Checked = dt.Rows(0)("rdpl220minute")
                ssrangefrom20.Checked = dt.Rows(0)("chkpl220namerange")
                ' A True value selects the split-yes button and False selects split-no; a value
                ' that compares equal to neither leaves both buttons as they were.
                Select Case dt.Rows(0)("pl20stagesplit")
                    Case True
                        rdnamesplityes20.Checked = True
                    Case False
                        rdnamesplitno20.Checked = True
                End Select

                chklisttodrfilter_filter20.Text = "" & dt.Rows(0)("chklisttodrfilter_filter20")
                ' True selects the open option; any other value selects the F9 option.
                If dt.Rows(0)("chkdblclk20stockmgmt") = True Then
                    chkdblclk20stockmgmt_open.Checked = True
                Else
                    chkdblclk20stockmgmt_filef9.Checked = True
                End If
                cblisttodrcurrentdate20.Checked = dt.Rows(0)("cblisttodrcurrentdate20")
                chkenablestock20.Checked = dt.Rows(0)("chkenablestock20")
                chksendstockup20.Checked = dt.Rows(0)("chksendstockup20")

                chk20bloodping_bloodtest.Checked = dt.Rows(0)("chk20bloodping_bloodtest")
                txt20bloodping_remark.Text = "" & dt.Rows(0)("txt20bloodping_remark")
                chk20bloodping_blooddraw.Checked = dt.Rows(0)("chk20bloodping_blooddraw")
                txtinfo20_1.Text = "" & dt.Rows(0)("info20_1")
                txtinfo20_2.Text = "" & dt.Rows(0)("info20_2")
                If dt.Rows(0)("option20") = True Then
                    rdoption20_yes.Checked = True
                Else
                    rdoption20_no.Checked = True
                End If
                txtinfo20_3.Text = "" & dt.Rows(0)("info20_3")
                txtinfo20_4.Text = "" & dt.Rows(0)("info20_4")

                chkexport2xls_num.Checked = dt.Rows(0)("chkexport2xls_num")
                ' flag20 is stored as text. An empty value or "No" clears the box, while any other
                ' text, for example "Yes", checks it.
                Dim flagvalue As String = "" & dt.Rows(0)("flag20")
                Select Case flagvalue
                    Case ""
                        chkflag20.CheckState = CheckState.Unchecked
                    Case "No"
                        chkflag20.CheckState = CheckState.Unchecked
                    Case Else
                        chkflag20.CheckState = CheckState.Checked
                End Select

                ' If any of these three reads fails, for example because a column is absent from
                ' the result, the updater box is forced off and the date pickers keep their old
                ' values. The error is not reported.
                Try
                    chkenable20updater.Checked = dt.Rows(0)("chkenable20updater")
                    dtp20updatestamp.Value = dt.Rows(0)("dtp20updatestamp")
                    dtp20updatestamp2.Value = dt.Rows(0)("dtp20updatestamp2")
                Catch ex As Exception
                    chkenable20updater.Checked = False
                End Try
                ' A failed read of this column only unchecks the box, so loading still finishes.
                Try
                    chkexport2xls_wi.Checked = dt.Rows(0)("chkexport2xls_wi")
                Catch ex As Exception
                    chkexport2xls_wi.Checked = False
                End Try

            End If
            dt = Nothing

        Catch ex As Exception
            ' Any other failure is reported with the form and the exception message, and the
            ' assignments after the failing line are skipped.
            CreateErrorEMailMessage(Me, Me.Name, ex.Message, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the Days mask that loadpatlim20 reads. For example, with Monday, Wednesday and Sunday
    ''' checked it returns "1010001".
    ''' </summary>
    Private Function getdays() As String
        Dim daysnew As String = ""

        ' The Monday line assigns the string rather than appending to it, so each call starts a
        ' new seven-character value.
        If cbdaymon20.Checked = True Then daysnew = "1" Else daysnew = "0"
        If cbdaytue20.Checked = True Then daysnew &= "1" Else daysnew &= "0"
        If cbdaywed20.Checked = True Then daysnew &= "1" Else daysnew &= "0"
        If cbdaythu20.Checked = True Then daysnew &= "1" Else daysnew &= "0"
        If cbdayfri20.Checked = True Then daysnew &= "1" Else daysnew &= "0"
        If cbdaysat20.Checked = True Then daysnew &= "1" Else daysnew &= "0"
        If cbdaysun20.Checked = True Then daysnew &= "1" Else daysnew &= "0"

        Return daysnew
    End Function

End Class
