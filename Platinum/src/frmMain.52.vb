Imports System.Data.SqlClient
Imports System.Net
Imports System.IO
Imports System.IO.Compression
Imports System.Text

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private intUniqueID As Integer
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents sfdExport As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Fetches the version published on the update page and opens frmUpdate modally when it differs
    ''' from this build. Any exception is swallowed, so a failed check never interrupts the caller.
    ''' </summary>
    Private Function UpdateAvailable() As Boolean

        Try

            Dim serverversion As String = GetServerVersion()
            Dim localversion As String = My.Application.Info.Version.ToString

            ' The comparison is of plain strings, so any difference from a non-empty server value,
            ' including an older or padded one, opens the update dialog.
            If serverversion <> "" AndAlso serverversion <> localversion Then

                frmUpdate.ShowDialog()

            End If

        Catch

        End Try

    End Function

    ''' <summary>
    ''' Gets the update page through GetResponse, reads its body with GetResponseContent and keeps
    ''' the text between the first "&lt;table&gt;" and the next "&lt;/table&gt;".
    ''' </summary>
    Private Function GetServerVersion() As String

        Dim version As String = ""
        Dim response As HttpWebResponse = Nothing

        Try

            If GetResponse(response) Then
                Dim html As String = GetResponseContent(response)

                html = html.Split(New String() {"<table>"}, StringSplitOptions.None)(1)
                html = html.Split(New String() {"</table>"}, StringSplitOptions.None)(0)

                response.Close()
                version = html
            End If
        Catch ex As Exception

        End Try

        ' This is empty when the request fails or the page has no table markup.
        Return version

    End Function

    ''' <summary>
    ''' Returns the decoded response body, or whatever was read before a failure, which is "" if
    ''' reading failed at the start.
    ''' </summary>
    Private Shared Function GetResponseContent(ByVal result As HttpWebResponse) As String
        Dim content As String = ""
        Try
            Using resStream As System.IO.Stream = result.GetResponseStream
                ' The request asks for gzip or deflate, so the body is decompressed according to
                ' Content-Encoding. It is then read as UTF-8 whatever charset the server declares.
                Using sr As StreamReader = New StreamReader(If(result.ContentEncoding.ToLower.Contains("gzip"), New GZipStream(resStream, CompressionMode.Decompress), If(result.ContentEncoding.ToLower.Contains("deflate"), New DeflateStream(resStream, CompressionMode.Decompress), resStream)), Encoding.UTF8)
                    content = sr.ReadToEnd()
                End Using
            End Using
        Catch ex As Exception

        End Try
        Return content
    End Function

    ''' <summary>
    ''' Sends a GET to My.Settings.UpdateAddress with browser-style headers. It returns True only
    ''' when a response arrived, and that response is left in result for the caller to read and
    ''' close.
    ''' </summary>
    Private Function GetResponse(ByRef result As HttpWebResponse) As Boolean

        ' Resetting first means a caller sees Nothing whenever False is returned before any
        ' response arrives.
        result = Nothing
        Try
            Dim httpRequest As HttpWebRequest = WebRequest.Create(My.Settings.UpdateAddress)
            httpRequest.KeepAlive = True
            httpRequest.Headers.Set(HttpRequestHeader.CacheControl, "max-age=0")
            httpRequest.Accept = "text/html,application/xhtml+xml,application/xml;q=0.9,*/*;q=0.8"
            httpRequest.UserAgent = "Mozilla/5.0 (Windows NT 5.1; rv:28.0) Gecko/20100101 Firefox/28.0"
            ' Asking for gzip or deflate is why GetResponseContent must decompress according to
            ' Content-Encoding.
            httpRequest.Headers.Set(HttpRequestHeader.AcceptEncoding, "gzip, deflate")
            httpRequest.Headers.Set(HttpRequestHeader.AcceptLanguage, "en-US,en;q=0.5")
            httpRequest.Headers.Set(HttpRequestHeader.Cookie, "")
            result = httpRequest.GetResponse()
        Catch serverException As WebException
            Return False
        Catch ex As Exception
            If result IsNot Nothing Then result.Close()
            Return False
        End Try
        Return True
    End Function

    Private Sub barTreatmentManagement_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateTreatmentPlanToolStripMenuItem.Click

        FormAlreadyOpen(frmTreatmentPlan, True)

        Me.Cursor = Cursors.WaitCursor

        Dim objAppointment As New clsAppointment
        Dim intPatientID As Integer
        Dim strPatientName As String

        ' The appointment is looked up by intUniqueID, and its patient ID and name become the
        ' captions of the treatment plan form.
        objAppointment.GetAppointmentByUniqueID(Me.intUniqueID)
        intPatientID = objAppointment.PatientId
        ' Concatenating with "" turns a Nothing name into an empty caption.
        strPatientName = "" & objAppointment.PatientName

        FormAlreadyOpen(frmTreatmentPlan, True)

        frmTreatmentPlan.Show()
        frmTreatmentPlan.lblPatient.Caption = strPatientName
        ' The integer is converted implicitly to the caption text.
        frmTreatmentPlan.barLblPatientId.Caption = intPatientID
        frmTreatmentPlan.Refresh()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub brEmailMember_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuCreateEmailCampaign.ItemClick

        FormAlreadyOpen(frmEmailCampaign, True)

        frmEmailCampaign.Show()
        ' Member and prospect campaigns share one form, and only the tab toggled here is shown.
        frmEmailCampaign.tcMember.Visible = True
        frmEmailCampaign.tcProspect.Visible = False

    End Sub

    Private Sub btnProspectEmail_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuEditEmailCampaign.ItemClick

        FormAlreadyOpen(frmEmailCampaign, True)

        frmEmailCampaign.Show()

        frmEmailCampaign.tcProspect.Visible = True
        frmEmailCampaign.tcMember.Visible = False

    End Sub

    Private Sub teWebSMSPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teWebSMSPassword.TextChanged

    End Sub

    ''' <summary>
    ''' Tools > Data Transfer > Data Export: writes the patients to a text file as Data Import reads
    ''' one, tab-separated, with the import's field names on the first line.
    ''' </summary>
    Private Sub bbDataExport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbDataExport.ItemClick
        ' Cancelling the save dialog returns before any database work or file creation.
        If sfdExport.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The select list follows the header line by position: MiddleName lands under
        ' MiddleInitial, HomePhone under Phone and Gender under Sex. Only active patients are
        ' exported, sorted by last name and then first name.
        Dim cmd As New SqlCommand("SELECT LastName, FirstName, MiddleName, Email, HomePhone, Gender, DateOfBirth, Address1, Address2, City, State, ZipCode " &
            "FROM Patient WHERE Active = 1 ORDER BY LastName, FirstName", gConnection)
        Dim intCount As Integer = 0
        Try
            ' The shared connection is opened only if closed, and it is closed again after the
            ' export whether it succeeded or not.
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Using dr As SqlDataReader = cmd.ExecuteReader(), writer As New StreamWriter(sfdExport.FileName)
                writer.WriteLine(String.Join(vbTab, {"LastName", "FirstName", "MiddleInitial", "EMailAddress", "Phone", "Sex", "BirthDate", "Address1", "Address2", "City", "State", "Zip"}))
                While dr.Read()
                    Dim values(dr.FieldCount - 1) As String
                    For i As Integer = 0 To dr.FieldCount - 1
                        ' Dates are written as yyyy-MM-dd, so a birth date of 3 March 1980 becomes
                        ' "1980-03-03". DBNull converts to "", so null fields stay empty between
                        ' tabs.
                        values(i) = If(TypeOf dr.GetValue(i) Is Date, Format(dr.GetValue(i), "yyyy-MM-dd"), "" & dr.GetValue(i).ToString())
                    Next
                    writer.WriteLine(String.Join(vbTab, values))
                    ' The count covers only the rows already written, so after an error the
                    ' closing message reports a partial total.
                    intCount += 1
                End While
            End Using
        Catch ex As Exception
            ' The exception is reported through CreateErrorEMailMessage and not rethrown, so the
            ' count message still appears.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
        MsgBox(intCount & " patients exported.", MsgBoxStyle.Information, "Export")
    End Sub

    Private Sub brThemeEditor_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brThemeEditor.ItemClick

        ' Opens the style editor modally, and the main form waits until it closes.
        Dim frmDialog As DialogResult = frmStyleEditor.ShowDialog()

    End Sub
End Class
