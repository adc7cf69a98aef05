' Shared helpers for the application. Most methods run a stored procedure over the one connection
' returned by gConString: they open it only if it is closed, close it afterwards, and on any
' exception close it and pass the message and stack trace to CreateErrorEMailMessage.
' setownercaption calls the count functions and writes their results into captions on frmMain.
' Outpatientcount and OutpatientCrdcount filter by CurrentCiCoId, so it must be set before they
' run. The other helpers create a folder, add a styled first-page header to the document in
' frmNotesBasic, and find the last day of a month.
Imports Platinum
Imports System.IO
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports System.IO.Compression
Imports DevExpress.Utils.Commands
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.Extensions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors.Controls

Namespace Global.A
Partial Module Module1

    ''' <summary>
    ''' Returns gConnection itself, not a new connection, so every helper shares it; each helper
    ''' closes it after use, so a caller cannot rely on it staying open across these calls.
    ''' </summary>
    Public ReadOnly Property gConString As SqlClient.SqlConnection
        Get
            Return gConnection
        End Get
    End Property
    Public CurrentCiCoId As Long

    Public Function CheckReportFolder(ByVal foldername As String) As Boolean
        Try
            ' Drops the last character and expects a trailing separator, so "C:\Reports\" becomes
            ' "C:\Reports". An empty string makes Substring throw, which is caught and gives
            ' False.
            foldername = foldername.Substring(0, Len(foldername) - 1)
            Dim fold As String
            ' Dir returns an empty string when nothing matches, which is the cue to create the
            ' folder.
            fold = Dir(foldername, FileAttribute.Directory)
            If fold = "" Then
                MkDir(foldername)
            End If
        Catch ex As Exception
            CreateErrorEMailMessage("", ex.StackTrace, ex.Message, True, "")
            Return False
        End Try
        Return True

    End Function

    Public Sub addtitle(ByVal Name As String, ByVal Constr As String)
        Try
            ' Only this exact title, spelled as written, adds the header; any other name leaves
            ' the document unchanged.
            If Name = "Treatment, Diagnosis, and Refferrals" Then
                Dim Hdset As DevExpress.XtraRichEdit.API.Native.CharacterProperties
                With frmNotesBasic.RichEditControl1.Document

                    .BeginUpdate()

                    ' Check if first page header exists
                    Dim thisDocument As DevExpress.XtraRichEdit.API.Native.Section = frmNotesBasic.RichEditControl1.Document.Sections(0)
                    ' If section 0 has no first-page header, these commands open header editing,
                    ' turn on a different first page and close it again, so that
                    ' BeginUpdateHeader(First) below has a first-page header to edit.
                    If thisDocument.HasHeader(DevExpress.XtraRichEdit.API.Native.HeaderFooterType.First) = False Then
                        ' header does not exists. Enable first page header,
                        ' and make it different from others header 
                        Dim cmdAPageHeader = New DevExpress.XtraRichEdit.Commands.EditPageHeaderCommand(frmNotesBasic.RichEditControl1)
                        cmdAPageHeader.Execute()
                        Dim cmdDfp = New DevExpress.XtraRichEdit.Commands.ToggleDifferentFirstPageCommand(frmNotesBasic.RichEditControl1)
                        cmdDfp.Execute()
                        Dim cmdCloseAHeader = New DevExpress.XtraRichEdit.Commands.ClosePageHeaderFooterCommand(frmNotesBasic.RichEditControl1)
                        cmdCloseAHeader.Execute()
                    End If

                    Dim header As DevExpress.XtraRichEdit.API.Native.SubDocument = thisDocument.BeginUpdateHeader(DevExpress.XtraRichEdit.API.Native.HeaderFooterType.First)
                    ' Inserts Constr at position 0, so any text already in the header follows it.
                    header.InsertText(header.CreatePosition(0), Constr)
                    ' The range spans the whole header, so the font and underline settings also
                    ' apply to any text that was already there, not just Constr.
                    Dim r As DevExpress.XtraRichEdit.API.Native.DocumentRange = header.Range
                    Hdset = header.BeginUpdateCharacters(r)
                    Hdset.FontName = "Times New Roman"
                    Hdset.FontSize = 14
                    Hdset.ForeColor = Color.Black
                    Hdset.Underline = DevExpress.XtraRichEdit.API.Native.UnderlineType.Single
                    Hdset.UnderlineColor = Color.Black
                    header.EndUpdateCharacters(Hdset)
                    thisDocument.EndUpdateHeader(header)

                    .EndUpdate()
                End With
            End If
        Catch ex As Exception
            CreateErrorEMailMessage("", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' To calculete last date of month
    ''' </summary>
    Function getlastdate(ByVal lastdate As Date) As Date
        ' Moves one month ahead, resets to the 1st of that month and then steps back one day. For
        ' example, any day in February becomes a day in March, then the 1st of March, then the
        ' last day of February, whatever the starting day.
        lastdate = DateAdd(DateInterval.Month, 1, lastdate)
        ' The text is built as month/01/year and parsed with the invariant culture, which reads it
        ' month first, so the result does not depend on the machine's regional settings.
        lastdate = Convert.ToDateTime(Month(lastdate).ToString + "/01/" + Year(lastdate).ToString, Globalization.CultureInfo.InvariantCulture)
        lastdate = DateAdd(DateInterval.Day, -1, lastdate)
        Return lastdate
    End Function
    ''' <summary>
    ''' Returns True when the stored procedure's scalar result is above zero. If an exception
    ''' occurs, the function reaches its end without a Return and so yields the Boolean default,
    ''' False.
    ''' </summary>
    Function duplicateid(ByVal id As String) As Boolean
        Try
            Dim QRY As String = "duplicateid"
            Dim Count As Integer = 0
            Dim CmD As New SqlClient.SqlCommand(QRY, gConString)
            CmD.CommandType = CommandType.StoredProcedure
            CmD.Parameters.AddWithValue("@id", id)

            ' The connection is opened only if it is closed, but it is closed below in every case.
            If gConString.State = ConnectionState.Closed Then
                CmD.Connection.Open()
            End If
            Count = CmD.ExecuteScalar
            CmD = Nothing
            gConString.Close()

            If Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            gConString.Close()
            CreateErrorEMailMessage("", ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    '===================================== dulicate find
    Sub dubldata(ByRef cmb As ComboBox, ByRef txt As TextBox, ByVal id As String)
        Dim QRY As String = "selectid"
        Dim CMd As New SqlClient.SqlCommand(QRY, gConString)

        ' The combo box is cleared before the query runs, so it stays empty if the query fails.
        cmb.Items.Clear()
        Try
            CMd.Parameters.AddWithValue("@id", id)
            CMd.CommandType = CommandType.StoredProcedure

            If gConString.State = ConnectionState.Closed Then
                CMd.Connection.Open()
            End If

            Dim sqlred As SqlClient.SqlDataReader
            sqlred = CMd.ExecuteReader

            While sqlred.Read
                ' Column 7 of each row is appended to the combo box. txt is overwritten on every
                ' row, so it ends up holding column 3 of the last row.
                cmb.Items.Add("" + sqlred.GetValue(7))
                txt.Text = "" + sqlred.GetValue(3)
            End While
            sqlred.Close()
            CMd = Nothing
            gConString.Close()

        Catch ex As Exception
            gConString.Close()
            CreateErrorEMailMessage("", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub


    Sub setownercaption()
        frmMain.mmt.Caption = "Mouse Movement" & MousemovementCount() & ""
        frmMain.ckd.Caption = "Clicks and Keystrokes" & KeyclickCount() & ""
        frmMain.mac.Caption = "MAC Address Count" & MACcount() & ""
        frmMain.ocd.Caption = "Outpatient Crd Count" & OutpatientCrdcount() & ""
        ' The count is stored once so that the same value drives both the caption and the colour.
        Dim opCount As Integer = Outpatientcount()
        frmMain.oct.Caption = "Outpatient Count" & opCount & ""
        ' A positive count turns the caption red. Otherwise it is white for the "Diagnostics"
        ' group and black for all other groups.
        If opCount > 0 Then
            frmMain.oct.Appearance.ForeColor = System.Drawing.Color.Red
        Else
            If (globalUsergroup = "Diagnostics") Then
                frmMain.oct.Appearance.ForeColor = System.Drawing.Color.White
            Else
                frmMain.oct.Appearance.ForeColor = System.Drawing.Color.Black
            End If

        End If

    End Sub

    Public Function Outpatientcount() As Integer
        ' The scalar result is converted to Integer. On an exception the function returns no value
        ' explicitly, so callers receive 0.
        Dim QRY As String = "getoutpatientcount", TOUT As Integer = 0
        Dim Count As Integer = 0

        Try
            Dim CmD As New SqlClient.SqlCommand(QRY, gConString)
            CmD.CommandType = CommandType.StoredProcedure
            CmD.Parameters.AddWithValue("@cicoid", CurrentCiCoId)

            If gConString.State = ConnectionState.Closed Then
                CmD.Connection.Open()
            End If
            Count = CmD.ExecuteScalar
            CmD = Nothing
            gConString.Close()
            Return Count

        Catch ex As Exception
            gConString.Close()
            CreateErrorEMailMessage("", ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    Public Function MousemovementCount() As Integer
        ' Takes no parameters, unlike the outpatient counts. Like the other count functions, it
        ' returns 0 if an exception occurs.
        Dim QRY As String = "gettodaysmovementcount", TOUT As Integer = 0
        Dim Count As Integer = 0
        Try

            Dim CmD As New SqlClient.SqlCommand(QRY, gConString)
            CmD.CommandType = CommandType.StoredProcedure

            If gConString.State = ConnectionState.Closed Then
                CmD.Connection.Open()
            End If

            Count = CmD.ExecuteScalar
            CmD = Nothing
            gConString.Close()
            Return Count

        Catch ex As Exception
            gConString.Close()
            CreateErrorEMailMessage("", ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    Public Function KeyclickCount() As Integer
        Dim QRY As String = "gettodayskeyclickcount", TOUT As Integer = 0
        Dim Count As Integer = 0
        Try

            Dim CmD As New SqlClient.SqlCommand(QRY, gConString)
            CmD.CommandType = CommandType.StoredProcedure

            If gConString.State = ConnectionState.Closed Then
                CmD.Connection.Open()
            End If
            Count = CmD.ExecuteScalar
            CmD = Nothing
            gConString.Close()
            Return Count

        Catch ex As Exception
            gConString.Close()
            CreateErrorEMailMessage("", ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    Public Function MACcount() As Integer
        ' Follows the same open, execute scalar and close pattern, with no parameters.
        Dim QRY As String = "getMACAddresscount", TOUT As Integer = 0
        Dim Count As Integer = 0
        Try
            Dim CmD As New SqlClient.SqlCommand(QRY, gConString)
            CmD.CommandType = CommandType.StoredProcedure

            If gConString.State = ConnectionState.Closed Then
                CmD.Connection.Open()
            End If

            Count = CmD.ExecuteScalar

            CmD = Nothing
            gConString.Close()
            Return Count

        Catch ex As Exception
            gConString.Close()
            CreateErrorEMailMessage("", ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    Public Function OutpatientCrdcount() As Integer
        ' Filtered by CurrentCiCoId in the same way as Outpatientcount.
        Dim QRY As String = "getoutpatientcrdcount", TOUT As Integer = 0
        Dim Count As Integer = 0
        Try
            Dim CmD As New SqlClient.SqlCommand(QRY, gConString)
            CmD.CommandType = CommandType.StoredProcedure
            CmD.Parameters.AddWithValue("@cicoid", CurrentCiCoId)

            If gConString.State = ConnectionState.Closed Then
                CmD.Connection.Open()
            End If

            Count = CmD.ExecuteScalar

            CmD = Nothing
            gConString.Close()
            Return Count

        Catch ex As Exception
            gConString.Close()
            CreateErrorEMailMessage("", ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    Public Function MACPID(ByVal pid As Integer) As String
        Dim QRY As String = "getMACAddress"
        Dim Count As Integer = 0
        Dim macid As String = ""
        Dim data As String = ""
        Try
            ' This helper opens the connection before building the command, whereas the others
            ' open it through the command.
            If gConString.State = ConnectionState.Closed Then gConString.Open()
            Dim CmD As New SqlClient.SqlCommand(QRY, gConString)
            CmD.CommandType = CommandType.StoredProcedure
            CmD.Parameters.AddWithValue("@pid", pid)
            Dim redd As SqlClient.SqlDataReader
            redd = CmD.ExecuteReader
            ' pid is used both as the @pid parameter and as a 1-based row position. The loop
            ' counts rows and takes the column-0 string of the row whose position equals pid, so a
            ' pid of 0 or one beyond the row count finds nothing.
            While redd.Read()
                Count = Count + 1
                If Count = pid Then
                    macid = "" + redd.GetString(0)
                    Exit While
                End If
            End While

            CmD = Nothing
            gConString.Close()

            ' A found value is wrapped with a leading space, so "X1" becomes " (X1)"; an empty
            ' result, or an exception, leaves data as an empty string.
            If macid <> "" Then
                data = " (" + macid + ")"
            Else
                data = ""
            End If

        Catch ex As Exception
            gConString.Close()
            CreateErrorEMailMessage("", ex.StackTrace, ex.Message, True, "")
        End Try
        Return data
    End Function

End Module
End Namespace
