''' <summary>
''' Globals read by the patient and clinical-record forms (quick add, pop-ups, quick view).
''' </summary>
Module modPatientForms
    ' Set while frmAddPatientQuick is open.
    Public gFormIsActive As Boolean
    ' The name of the patient frmAddPatientQuick is adding.
    Public gMsg As String = ""
    ' "Patients" makes frmAddPatientQuick the new-patient dialog.
    Public gTable As String = ""
    ' Seven-character zip codes in frmAddPatientQuick.
    Public gDisplayWorkPhone As Boolean
    ' "Yes" titles frmPatientPopup "Reference Info".
    Public gblPatientConfidential As String = ""
    ' Set when alerts have been changed.
    Public gblnAlerts As Boolean

    ''' <summary>
    ''' Adds the lab types ("cboLabType") or the lab locations (any other list name) to the combo
    ''' after the entries already in it, and selects SelectedId when it is not 0.
    ''' </summary>
    Public Sub LoadLabCombo(ByVal cbo As ComboBox, ByVal ListName As String, ByVal SelectedId As Long)
        Dim SQL As String = IIf(ListName = "cboLabType", "SELECT LabTypeID, LabType FROM tblLabTypes ORDER BY LabType", "SELECT LabLocationID, LabLocation FROM LabLocations ORDER BY LabLocation")
        Dim cmd As New SqlClient.SqlCommand(SQL, gConnection)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                While dr.Read()
                    Dim i As Integer = cbo.Items.Add(New Combo_Item(dr.GetValue(0), "" & dr.GetValue(1)))
                    If SelectedId <> 0 AndAlso CLng(dr.GetValue(0)) = SelectedId Then cbo.SelectedIndex = i
                End While
            End Using
        Catch ex As Exception
            CreateErrorEMailMessage("LoadLabCombo", ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub
End Module

''' <summary>
''' Settings of the main window read by frmQVPopUp.
''' </summary>
Module mdiPrimary
    ' "cShortName" gives the quick view its short title.
    Public strOwnerColorCodes As String = ""
End Module

Partial Public Class clsSecurity
    ''' <summary>
    ''' True for an active user, and for the Admin session of a start without login (user 0). The
    ''' database keeps no per-key grants, so every key is open to active users.
    ''' </summary>
    Public Shared Function HasPermission(ByVal PermissionKey As String, ByVal UserId As Integer) As Boolean
        If UserId = 0 Then Return True
        Dim cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM tblUser WHERE UserId = @UserId AND Active = 1", gConnection)
        cmd.Parameters.AddWithValue("@UserId", UserId)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Return CInt(cmd.ExecuteScalar()) > 0
        Finally
            gConnection.Close()
        End Try
    End Function
End Class
