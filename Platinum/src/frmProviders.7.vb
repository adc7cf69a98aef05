' Decides whether the provider edit screen holds anything not yet saved, by comparing its controls
' with the first row of the providers table in the dataset ds. If that row cannot be reached, the
' screen counts as changed when any text box holds non-blank text. Otherwise every stored column
' is read first, and then each one is compared with the control that shows it, with times reduced
' to time of day. Provider locations are checked last, through Dirty_Provider_Locations. The
' nested constant classes supply the column names, and an exception during the row comparison is
' reported by CreateErrorEMailMessage rather than passed to the caller.
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports DevExpress.XtraEditors

Partial Public Class frmProviders
    Inherits Form

    ''' <summary>
    ''' Column names of the Providers row that ProviderDirty compares with the screen.
    ''' </summary>
    Private Class strSQL
        ''' <summary>
        ''' The nesting lets each lookup read as strSQL.Table.Providers.Field.Name. Each constant's
        ''' value is the same as its name, and that value is the column name passed to DataRow.Item,
        ''' so renaming a column means changing the string here.
        ''' </summary>
        Public Class Table
            Public Class Providers
                ''' <summary>
                ''' For each day the table holds six columns. Work and Break are flags. Time, STime,
                ''' ETime and BTime are times, and ProviderDirty pairs them with the work-from,
                ''' work-to, break-from and break-to controls, in that order.
                ''' </summary>
                Public Class Field
                    Public Const Active As String = "Active"
                    Public Const Cell As String = "Cell"
                    Public Const Company As String = "Company"
                    Public Const Degree As String = "Degree"
                    Public Const Dept As String = "Dept"
                    Public Const Email As String = "Email"
                    Public Const ExamPassed As String = "ExamPassed"
                    Public Const FirstName As String = "FirstName"
                    Public Const FriBTime As String = "FriBTime"
                    Public Const FriBreak As String = "FriBreak"
                    Public Const FriETime As String = "FriETime"
                    Public Const FriSTime As String = "FriSTime"
                    Public Const FriTime As String = "FriTime"
                    Public Const FriWork As String = "FriWork"
                    Public Const Home_Tel As String = "Home_Tel"
                    Public Const LastName As String = "LastName"
                    Public Const MonBTime As String = "MonBTime"
                    Public Const MonBreak As String = "MonBreak"
                    Public Const MonETime As String = "MonETime"
                    Public Const MonSTime As String = "MonSTime"
                    Public Const MonTime As String = "MonTime"
                    Public Const MonWork As String = "MonWork"
                    Public Const NPI As String = "NPI"
                    Public Const OtherInformation As String = "OtherInformation"
                    Public Const SatBTime As String = "SatBTime"
                    Public Const SatBreak As String = "SatBreak"
                    Public Const SatETime As String = "SatETime"
                    Public Const SatSTime As String = "SatSTime"
                    Public Const SatTime As String = "SatTime"
                    Public Const SatWork As String = "SatWork"
                    Public Const Specialty As String = "Specialty"
                    Public Const SunBTime As String = "SunBTime"
                    Public Const SunBreak As String = "SunBreak"
                    Public Const SunETime As String = "SunETime"
                    Public Const SunSTime As String = "SunSTime"
                    Public Const SunTime As String = "SunTime"
                    Public Const SunWork As String = "SunWork"
                    Public Const ThuBTime As String = "ThuBTime"
                    Public Const ThuBreak As String = "ThuBreak"
                    Public Const ThuETime As String = "ThuETime"
                    Public Const ThuSTime As String = "ThuSTime"
                    Public Const ThuTime As String = "ThuTime"
                    Public Const ThuWork As String = "ThuWork"
                    Public Const Title As String = "Title"
                    Public Const TueBTime As String = "TueBTime"
                    Public Const TueBreak As String = "TueBreak"
                    Public Const TueETime As String = "TueETime"
                    Public Const TueSTime As String = "TueSTime"
                    Public Const TueTime As String = "TueTime"
                    Public Const TueWork As String = "TueWork"
                    Public Const WedBTime As String = "WedBTime"
                    Public Const WedBreak As String = "WedBreak"
                    Public Const WedETime As String = "WedETime"
                    Public Const WedSTime As String = "WedSTime"
                    Public Const WedTime As String = "WedTime"
                    Public Const WedWork As String = "WedWork"
                    Public Const Work_Tel As String = "Work_Tel"
                End Class
            End Class
        End Class
    End Class

    ''' <summary>
    ''' Returns True if any compared value differs from the stored row. The checks never stop early:
    ''' every comparison runs and only sets the flag, so one difference is enough and the result
    ''' does not depend on the order of the checks.
    ''' </summary>
    Function ProviderDirty() As Boolean

        Dim row As DataRow

        ' Starts False and is only ever set to True, so every path returns either a confirmed
        ' difference or False.
        Dim dirty As Boolean = False

        Try

            ' Probes for the first row. Any exception here, such as no rows or no table under
            ' DTproviders, is treated as having no saved provider and sends control to the
            ' blank-screen test below.
            row = ds.Tables(DTproviders).Rows(0)

        Catch

            ' With no saved row, a box counts only if it has text after trimming, so a box holding
            ' just spaces, e.g. "   ", leaves the screen clean. The Active check box, the per-day
            ' check boxes, the time controls and the locations are not looked at in this case.
            If Trim(txtWorkTel.Text) <> "" Then dirty = True
            If Trim(txtHomeTel.Text) <> "" Then dirty = True
            If Trim(txtCell.Text) <> "" Then dirty = True
            If Trim(txtEmail.Text) <> "" Then dirty = True
            If Trim(txtProviderFirstName.Text) <> "" Then dirty = True
            If Trim(txtProviderLastName.Text) <> "" Then dirty = True
            If Trim(txtProviderTitle.Text) <> "" Then dirty = True
            If Trim(txtProviderDegree.Text) <> "" Then dirty = True
            If Trim(txtProviderDepartment.Text) <> "" Then dirty = True
            If Trim(txtSpecialty.Text) <> "" Then dirty = True
            If Trim(txtProviderCompany.Text) <> "" Then dirty = True
            If Trim(txtProviderExamPassed.Text) <> "" Then dirty = True
            If Trim(txtProviderOtherInformation.Text) <> "" Then dirty = True
            If Trim(txtProviderNPI.Text) <> "" Then dirty = True

            ' Skips the row comparison entirely, because it would fail for the same reason the
            ' probe did.
            GoTo LeaveFunction

        End Try

        Try

            ' Reads the row again inside the second Try, so that any failure from here on is
            ' reported instead of being treated as a new provider.
            row = ds.Tables(DTproviders).Rows(0)

            With row

                ' Concatenating with "" turns a DBNull column into an empty string. A null in the
                ' database therefore matches an empty text box. These values are compared without
                ' trimming, unlike the no-row case, so "Smith " against "Smith" counts as a
                ' change.
                Dim _WorkTel As String = "" & .Item(strSQL.Table.Providers.Field.Work_Tel)
                Dim _HomeTel As String = "" & .Item(strSQL.Table.Providers.Field.Home_Tel)
                Dim _Cell As String = "" & .Item(strSQL.Table.Providers.Field.Cell)
                Dim _Email As String = "" & .Item(strSQL.Table.Providers.Field.Email)
                Dim _FirstName As String = "" & .Item(strSQL.Table.Providers.Field.FirstName)
                Dim _LastName As String = "" & .Item(strSQL.Table.Providers.Field.LastName)
                Dim _Title As String = "" & .Item(strSQL.Table.Providers.Field.Title)
                Dim _Degree As String = "" & .Item(strSQL.Table.Providers.Field.Degree)
                Dim _Specialty As String = "" & .Item(strSQL.Table.Providers.Field.Specialty)
                Dim _Company As String = "" & .Item(strSQL.Table.Providers.Field.Company)
                Dim _ExamPassed As String = "" & .Item(strSQL.Table.Providers.Field.ExamPassed)
                Dim _Department As String = "" & .Item(strSQL.Table.Providers.Field.Dept)

                ' The Boolean and time columns are converted directly, so a DBNull in any of them
                ' throws here. Because every read comes before any comparison, such a failure
                ' reaches the Catch with dirty still False.
                Dim _IsActive As Boolean = .Item(strSQL.Table.Providers.Field.Active)

                Dim _OtherInformation As String = "" & .Item(strSQL.Table.Providers.Field.OtherInformation)
                Dim _NPI As String = "" & .Item(strSQL.Table.Providers.Field.NPI)

                Dim _SunWork As Boolean = .Item(strSQL.Table.Providers.Field.SunWork)
                Dim _MonWork As Boolean = .Item(strSQL.Table.Providers.Field.MonWork)
                Dim _TueWork As Boolean = .Item(strSQL.Table.Providers.Field.TueWork)
                Dim _WedWork As Boolean = .Item(strSQL.Table.Providers.Field.WedWork)
                Dim _ThuWork As Boolean = .Item(strSQL.Table.Providers.Field.ThuWork)
                Dim _FriWork As Boolean = .Item(strSQL.Table.Providers.Field.FriWork)
                Dim _SatWork As Boolean = .Item(strSQL.Table.Providers.Field.SatWork)

                Dim _SunBreak As Boolean = .Item(strSQL.Table.Providers.Field.SunBreak)
                Dim _MonBreak As Boolean = .Item(strSQL.Table.Providers.Field.MonBreak)
                Dim _TueBreak As Boolean = .Item(strSQL.Table.Providers.Field.TueBreak)
                Dim _WedBreak As Boolean = .Item(strSQL.Table.Providers.Field.WedBreak)
                Dim _ThuBreak As Boolean = .Item(strSQL.Table.Providers.Field.ThuBreak)
                Dim _FriBreak As Boolean = .Item(strSQL.Table.Providers.Field.FriBreak)
                Dim _SatBreak As Boolean = .Item(strSQL.Table.Providers.Field.SatBreak)

                ' TimeValue keeps only the time of day, so a stored 9:00 AM and a control value of
                ' 9:00 AM on another date compare equal. Both sides of every time comparison pass
                ' through TimeValue for this reason.
                Dim _SunTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.SunTime))
                Dim _MonTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.MonTime))
                Dim _TueTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.TueTime))
                Dim _WedTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.WedTime))
                Dim _ThuTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.ThuTime))
                Dim _FriTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.FriTime))
                Dim _SatTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.SatTime))

                Dim _SunSTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.SunSTime))
                Dim _MonSTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.MonSTime))
                Dim _TueSTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.TueSTime))
                Dim _WedSTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.WedSTime))
                Dim _ThuSTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.ThuSTime))
                Dim _FriSTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.FriSTime))
                Dim _SatSTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.SatSTime))

                Dim _SunETime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.SunETime))
                Dim _MonETime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.MonETime))
                Dim _TueETime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.TueETime))
                Dim _WedETime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.WedETime))
                Dim _ThuETime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.ThuETime))
                Dim _FriETime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.FriETime))
                Dim _SatETime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.SatETime))

                Dim _SunBTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.SunBTime))
                Dim _MonBTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.MonBTime))
                Dim _TueBTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.TueBTime))
                Dim _WedBTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.WedBTime))
                Dim _ThuBTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.ThuBTime))
                Dim _FriBTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.FriBTime))
                Dim _SatBTime As Date = TimeValue(.Item(strSQL.Table.Providers.Field.SatBTime))

                ' Each stored text is compared with the control text, which is also passed through
                ' "" &. A control whose Text is Nothing therefore reads as "" and matches a null
                ' or empty column.
                If _WorkTel <> "" & txtWorkTel.Text Then dirty = True
                If _HomeTel <> "" & txtHomeTel.Text Then dirty = True
                If _Cell <> "" & txtCell.Text Then dirty = True
                If _Email <> "" & txtEmail.Text Then dirty = True
                If _FirstName <> "" & txtProviderFirstName.Text Then dirty = True
                If _LastName <> "" & txtProviderLastName.Text Then dirty = True
                If _Title <> "" & txtProviderTitle.Text Then dirty = True
                If _Degree <> "" & txtProviderDegree.Text Then dirty = True
                If _Department <> "" & txtProviderDepartment.Text Then dirty = True
                If _Specialty <> "" & txtSpecialty.Text Then dirty = True
                If _Company <> "" & txtProviderCompany.Text Then dirty = True
                If _ExamPassed <> "" & txtProviderExamPassed.Text Then dirty = True
                ' The Active flag is compared directly with the check box, with no conversion on
                ' either side.
                If _IsActive <> chkActive.Checked Then dirty = True
                If _OtherInformation <> "" & txtProviderOtherInformation.Text Then dirty = True
                If _NPI <> "" & txtProviderNPI.Text Then dirty = True

                ' Work-day flags, one check box per day from Sunday to Saturday.
                If _SunWork <> chkSunWork.Checked Then dirty = True
                If _MonWork <> chkMonWork.Checked Then dirty = True
                If _TueWork <> chkTueWork.Checked Then dirty = True
                If _WedWork <> chkWedWork.Checked Then dirty = True
                If _ThuWork <> chkThuWork.Checked Then dirty = True
                If _FriWork <> chkFriWork.Checked Then dirty = True
                If _SatWork <> chkSatWork.Checked Then dirty = True

                ' Break flags, paired day by day with the break check boxes in the same way as the
                ' work flags.
                If _SunBreak <> chkSunBreak.Checked Then dirty = True
                If _MonBreak <> chkMonBreak.Checked Then dirty = True
                If _TueBreak <> chkTueBreak.Checked Then dirty = True
                If _WedBreak <> chkWedBreak.Checked Then dirty = True
                If _ThuBreak <> chkThuBreak.Checked Then dirty = True
                If _FriBreak <> chkFriBreak.Checked Then dirty = True
                If _SatBreak <> chkSatBreak.Checked Then dirty = True

                ' Time columns are compared with the work-hours-from controls. A control Value
                ' that TimeValue cannot read throws and ends the comparison at this point.
                If _SunTime <> TimeValue(cboSunWorkHrsFrom.Value) Then dirty = True
                If _MonTime <> TimeValue(cboMonWorkHrsFrom.Value) Then dirty = True
                If _TueTime <> TimeValue(cboTueWorkHrsFrom.Value) Then dirty = True
                If _WedTime <> TimeValue(cboWedWorkHrsFrom.Value) Then dirty = True
                If _ThuTime <> TimeValue(cboThuWorkHrsFrom.Value) Then dirty = True
                If _FriTime <> TimeValue(cboFriWorkHrsFrom.Value) Then dirty = True
                If _SatTime <> TimeValue(cboSatWorkHrsFrom.Value) Then dirty = True

                ' STime columns are compared with the work-hours-to controls.
                If _SunSTime <> TimeValue(cboSunWorkHrsTo.Value) Then dirty = True
                If _MonSTime <> TimeValue(CboMonWorkHrsTo.Value) Then dirty = True
                If _TueSTime <> TimeValue(cboTueWorkHrsTo.Value) Then dirty = True
                If _WedSTime <> TimeValue(cboWedWorkHrsTo.Value) Then dirty = True
                If _ThuSTime <> TimeValue(cboThuWorkHrsTo.Value) Then dirty = True
                If _FriSTime <> TimeValue(cboFriWorkHrsTo.Value) Then dirty = True
                If _SatSTime <> TimeValue(cboSatWorkHrsTo.Value) Then dirty = True

                ' ETime columns are compared with the break-from controls, and the BTime columns
                ' below are compared with the break-to controls. A maintainer adding a day or a
                ' field must keep this same pairing, or a saved value will always look changed.
                If _SunETime <> TimeValue(cboSunBreakHoursFrom.Value) Then dirty = True
                If _MonETime <> TimeValue(cboMonBreakHoursFrom.Value) Then dirty = True
                If _TueETime <> TimeValue(cboTueBreakHoursFrom.Value) Then dirty = True
                If _WedETime <> TimeValue(cboWedBreakHoursFrom.Value) Then dirty = True
                If _ThuETime <> TimeValue(cboThuBreakHoursFrom.Value) Then dirty = True
                If _FriETime <> TimeValue(cboFriBreakHoursFrom.Value) Then dirty = True
                If _SatETime <> TimeValue(cboSatBreakHoursFrom.Value) Then dirty = True

                If _SunBTime <> TimeValue(cboSunBreakHoursTo.Value) Then dirty = True
                If _MonBTime <> TimeValue(cboMonBreakHoursTo.Value) Then dirty = True
                If _TueBTime <> TimeValue(cboTueBreakHoursTo.Value) Then dirty = True
                If _WedBTime <> TimeValue(cboWedBreakHoursTo.Value) Then dirty = True
                If _ThuBTime <> TimeValue(cboThuBreakHoursTo.Value) Then dirty = True
                If _FriBTime <> TimeValue(cboFriBreakHoursTo.Value) Then dirty = True
                If _SatBTime <> TimeValue(cboSatBreakHoursTo.Value) Then dirty = True

                ' Location changes are checked only when the provider row exists and every earlier
                ' read succeeded. The check runs even when dirty is already True, and any
                ' exception it raises falls to the Catch below.
                If Dirty_Provider_Locations() Then dirty = True

            End With

        Catch ex As Exception

            ' Reports the exception with this form, its stack trace and its message, and does not
            ' rethrow it. Execution then falls through to return dirty as it stood: False for a
            ' failed read, or whatever the comparisons had set before a later failure.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try

' Both the no-row branch, through GoTo, and the normal path arrive here, so this is the method's
' single return point.
LeaveFunction:

        Return dirty

    End Function

End Class
