Public Class frmTravelAppointment

    ' The travel time (minutes, lookup TravelTime) is added before the start and after the end the
    ' caller sets.
    Private Sub frmTravelAppointment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim v As Integer = getVal()
        timeStart.Time = timeStart.Time.AddMinutes(-v)
        timeEnd.Time = timeEnd.Time.AddMinutes(v)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK1.Click

        Dim s, e2 As DateTime
        Dim b1, b2 As Boolean

        ' The date of the date box and the time of day of the time box (which keeps a date of its own).
        s = dtStart.DateTime.Date + timeStart.Time.TimeOfDay
        e2 = dtEnd.DateTime.Date + timeEnd.Time.TimeOfDay

        b1 = DateTime.Compare(s, Globals.minAppointDate) < 0 Or _
            DateTime.Compare(s, Globals.maxAppointDate) > 0

        b2 = DateTime.Compare(e2, Globals.minAppointDate) < 0 Or _
            DateTime.Compare(e2, Globals.maxAppointDate) > 0

        ' Equal start and end are rejected too, and out-of-range dates share this message.
        If b1 Or b2 Or DateTime.Compare(s, e2) >= 0 Then
            MsgBox("Start Date/Time cannot be on or after End Date/Time. Regal Time Start must " + _
                   "be before Regal Time End Date.", MsgBoxStyle.Exclamation, "Contoso Consulting")

        ElseIf DateTime.Compare(s, Globals.minAppointDate) = 0 And _
        DateTime.Compare(e2, Globals.maxAppointDate) = 0 Then
            ' Only the exact full min-to-max span is refused; one minute shorter passes.
            MsgBox("Cannot delete all appointments! Please enter a shorter time span for deletion.", MsgBoxStyle.Exclamation, _
                   "Contoso Consulting")
        Else


            ' The range is handed back only through Globals; Cancel leaves them unchanged.
            Globals.dtStart = s
            Globals.dtEnd = e2
            Me.Close()

        End If


    End Sub

    Private Function getVal() As Integer
        Dim SQL As String = ""
        Dim v As Integer

        SQL = "Select val from lookups where lkp_key = 'TravelTime'"
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()

            Dim Comm As New SqlClient.SqlCommand(SQL, gConnection)

            v = Comm.ExecuteScalar
            Comm = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            ' Any open or query failure yields 0.
            v = 0

        End Try

        Return v

    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Unlike Cancel, this overwrites any earlier range in Globals.
        Globals.dtStart = ""
        Globals.dtEnd = ""
        Me.Close()
    End Sub
End Class

''' <summary>
''' The range frmTravelAppointment hands back (Date, or "" when its travel appointments are not
''' to be deleted), and the dates appointments may take.
''' </summary>
Public NotInheritable Class Globals
    Public Shared dtStart, dtEnd As Object
    Public Shared minAppointDate As Date = Date.MinValue, maxAppointDate As Date = Date.MaxValue
End Class
