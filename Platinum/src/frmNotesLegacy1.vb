' Lists a patient's legacy notes. On load, a stored procedure fills the patient combo box.
' Choosing a patient runs a second procedure that fills the notes grid. Both queries share
' gConnection: each opens it only if it is closed and closes it when done. The btnUpdate click and
' a double-click on a note row both open frmNotesLegacyAdd with the selected patient's id and
' name; the double-click also passes the note id and text. Each of these handlers casts
' cboPatient.SelectedItem to Combo_Item, so a patient has to be selected first.
Imports System.Data.SqlClient
Public Class frmNotesLegacy1

    ' "Search" turns the list into a patient chooser.
    Private CaptureMode As String = ""

    Private Sub frmNotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Fill patient combobox
        FillPatientComboBoxNotes(True, 0)
        ' Only the captions differ in this mode; the list is loaded the same way.
        If CaptureMode = "Search" Then
            Me.Text = " - Click a row to change that patient"
            lblPatient.Text = "Change Patient:"
        End If
    End Sub

    Public Sub FillPatientComboBoxNotes(ByVal All As Boolean, ByVal intPatientId As Integer)
        Dim strSql As String = "uspRetrievePatientOptions"

        Dim cmd As SqlCommand
        Dim myreader As SqlDataReader

        Try
            cboPatient.Items.Clear()
            cboPatientIndex.Items.Clear()
            cmd = New SqlCommand(strSql, gConnection)

            If All = False Then
                cmd.Parameters.AddWithValue("@Id", intPatientId)
            End If

            cmd.CommandType = CommandType.StoredProcedure
            ' gConnection is shared, so it is opened only when closed and is closed again on both
            ' the success and the error path.
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            ' Columns are read by position: 0 is the id, 1 is the display name and 2 is the value
            ' appended after it.
            myreader = cmd.ExecuteReader
            Dim longPatientId As Long
            Dim strPatientComboboxName As String

            'fill the patient combobox with the names returned from the stored procedure
            Do While myreader.Read
                ' The text is reset on every row. A null name therefore gives an empty entry, and
                ' column 2 is appended only when the name is present.
                strPatientComboboxName = ""
                If myreader.IsDBNull(1) = False Then
                    strPatientComboboxName = "" & myreader.GetString(1)
                    ' Padding lines up the appended value: "Smith" gets 20 trailing spaces. Names
                    ' longer than 25 characters are kept whole.
                    strPatientComboboxName = strPatientComboboxName.PadRight(25)
                    If myreader.IsDBNull(2) = False Then
                        ' A value of at least ten characters is formatted: "1234567890" becomes
                        ' "123-456-7890". A shorter value is shown as stored.
                        If myreader.GetString(2).Length >= 10 Then
                            ' Only the first ten characters are used, so "12345678901" also
                            ' becomes "123-456-7890".
                            strPatientComboboxName = strPatientComboboxName & myreader.GetString(2).Substring(0, 3) & "-" & myreader.GetString(2).Substring(3, 3) & "-" & myreader.GetString(2).Substring(6, 4)
                        Else
                            strPatientComboboxName = strPatientComboboxName & myreader.GetString(2)
                        End If
                    End If
                End If
                ' GetValue returns an Object, which is converted implicitly to Long.
                longPatientId = myreader.GetValue(0)
                cboPatient.Items.Add(New Combo_Item(longPatientId, strPatientComboboxName))

                cboPatientIndex.Items.Add(longPatientId)
            Loop
            myreader.Close()
            cmd = Nothing
            ' The connection is closed here even if it was already open before this call.
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' The grid is reloaded on every selection change.
    ''' </summary>
    Private Sub cboPatient_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPatient.SelectedIndexChanged
        GetPatientNotesLegacy()
    End Sub

    Public Sub GetPatientNotesLegacy()
        ' Needs a selected item; every item added above is a Combo_Item.
        Dim intThisPatientId As Integer = DirectCast(cboPatient.SelectedItem, Combo_Item).Item_Value
        Dim dbdr As SqlDataReader
        Dim cmd As SqlCommand
        Dim strSql As String = "uspRetrieveLegacyNotes"

        Dim intNoteId As Integer
        Dim dtNoteDate As Date
        Dim strNote As String
        Try
            ' The grid is cleared before the query, so a failed query leaves it empty.
            Me.dgvNotes.Rows.Clear()
            cmd = New SqlCommand(strSql, gConnection)
            cmd.Parameters.AddWithValue("@Id", intThisPatientId)
            cmd.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            dbdr = cmd.ExecuteReader
            Do While dbdr.Read
                ' Column 2 of the result is skipped; the grid receives the id, the date and column
                ' 3 as the note.
                intNoteId = dbdr.GetValue(0)
                dtNoteDate = dbdr.GetValue(1)
                strNote = "" & dbdr.GetValue(3)
                Me.dgvNotes.Rows.Add(intNoteId, dtNoteDate, strNote)
            Loop
            dbdr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try

        ' This runs after the Try block on both the success and error paths.
        gConnection.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNewNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' With empty combo text, the click does nothing.
        If cboPatient.Text = "" Then
        Else
            Dim intThisPatientId As Integer = DirectCast(cboPatient.SelectedItem, Combo_Item).Item_Value
            FormAlreadyOpen(frmNotesLegacyAdd, False)
            frmNotesLegacyAdd.Show()
            frmNotesLegacyAdd.lblPatientId.Text = intThisPatientId

            Dim oAppointment As clsAppointment = New clsAppointment
            oAppointment.GetAppointmentByID(intThisPatientId)
            frmNotesLegacyAdd.lblPatientName.Text = "" & oAppointment.LastNameFirst
        End If

    End Sub

    Private Sub dgvNotes_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNotes.CellDoubleClick
        Dim intRowIndex As Integer
        Dim intColIndex As Integer
        Dim strNote As String = ""
        Dim dtNoteDate As String = ""
        Try
            ' The row is taken from the current cell, not from the event arguments.
            intRowIndex = Me.dgvNotes.CurrentCellAddress.Y
            intColIndex = Me.dgvNotes.CurrentCellAddress.X
            FormAlreadyOpen(frmNotesLegacyAdd, False)
            frmNotesLegacyAdd.Show()
            Dim intPatientId As Integer

            intPatientId = DirectCast(cboPatient.SelectedItem, Combo_Item).Item_Value


            frmNotesLegacyAdd.lblPatientId.Text = intPatientId
            ' Grid column 0 holds the note id and column 2 the note text, in the order
            ' GetPatientNotesLegacy adds them.
            frmNotesLegacyAdd.lblNoteId.Text = Me.dgvNotes(0, intRowIndex).Value
            frmNotesLegacyAdd.txtNote.Text = Me.dgvNotes(2, intRowIndex).Value

            Dim oAppointment As clsAppointment = New clsAppointment
            oAppointment.GetAppointmentByID(intPatientId)
            frmNotesLegacyAdd.lblPatientName.Text = "" & oAppointment.LastNameFirst
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Private Sub dgvNotes_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNotes.CellContentClick

    End Sub
End Class
