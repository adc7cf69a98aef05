' A dialog that saves a code in one of two ways, depending on whether cboCode is visible. When the
' combo is hidden, it inserts a new code value from the text boxes. When the combo is shown, it
' links the selected existing code. The three Load methods fill cboCode from the same stored
' procedure and differ only in the CodeTypeId they pass (1, 2 or 3), so the caller decides which
' set of codes appears. Every database step uses the shared gConnection, which is opened only when
' it is closed and is closed again afterwards. After a successful save, the dialog may refresh
' frmDiagnosis, clears its inputs and closes.
Imports System.Data.SqlClient

Public Class frmAddDiagnosis

    ' True while the dialog is open.
    Private _IsFormOpened As Boolean

    ''' <summary>
    ''' Focuses the control on this form whose text is ControlText, if there is one.
    ''' </summary>
    Private Sub SetFocusToControl(ByVal ControlText As String)
        ' Only controls placed directly on the form are searched, not controls inside containers,
        ' and the first match ends the search.
        For Each ctl As Control In Me.Controls
            If ctl.Text = ControlText Then
                ctl.Focus()
                Exit Sub
            End If
        Next
    End Sub
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads codes of type 1. Items are appended without clearing the combo, so calling this twice
    ''' lists each code twice.
    ''' </summary>
    Public Sub LoadDiagnosisCodes()
        Dim sql = "LoadCodes_Screenings"
        Dim cmd As New SqlCommand(sql, gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("CodeTypeId", 1)
        Try
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            Do While dr.Read
                ' Rows with a null first column are skipped. Column 0 becomes the item's value and
                ' column 1 its text, so column 1 must hold a non-null string.
                If dr.IsDBNull(0) Then

                Else
                    cboCode.Items.Add(New Combo_Item(dr.GetValue(0), dr.GetString(1)))

                End If
            Loop
            dr.Close()
            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            cmd = Nothing
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same as LoadDiagnosisCodes, but requests CodeTypeId 2.
    ''' </summary>
    Public Sub LoadPrescriptionCodes()
        Dim sql = "LoadCodes_Screenings"
        Dim cmd As New SqlCommand(sql, gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("CodeTypeId", 2)
        Try
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            Do While dr.Read
                If dr.IsDBNull(0) Then

                Else
                    cboCode.Items.Add(New Combo_Item(dr.GetValue(0), dr.GetString(1)))
                End If
            Loop
            dr.Close()
            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            cmd = Nothing
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same as LoadDiagnosisCodes, but requests CodeTypeId 3.
    ''' </summary>
    Public Sub LoadProcedureCodes()
        Dim sql = "LoadCodes_Screenings"
        Dim cmd As New SqlCommand(sql, gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("CodeTypeId", 3)
        Try
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            Do While dr.Read
                If dr.IsDBNull(0) Then

                Else
                    cboCode.Items.Add(New Combo_Item(dr.GetValue(0), dr.GetString(1)))
                End If
            Loop
            dr.Close()
            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            cmd = Nothing
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
    
    Private Sub btnUpdate_Click(sender As System.Object, e As System.EventArgs) Handles btnUpdate.Click
        Dim sql = ""
        Try
            ' A hidden combo means the user typed a new code rather than picking an existing one.
            If Not cboCode.Visible Then
                If Not basic_Validate.sub_Text_Box(txtCode, " Code") Then Exit Sub
                If Not basic_Validate.sub_Text_Box(txtDescription, " Code Description") Then Exit Sub

                Dim Code As String = txtCode.Text
                Dim Description As String = txtDescription.Text
                ' The text is converted to Integer implicitly, so a non-numeric value throws and
                ' is handled by the Catch below.
                Dim CodeTypeId As Integer = txtActivityTypeId.Text

                sql = "INSERT INTO CodeValue_Screening (CodeTEXT, CodeDESCRIPTION, CodeTypeId) Values (@CodeTEXT,@CodeDESCRIPTION, @CodeTypeId)"
                Dim cmd As New SqlCommand(sql, gConnection)
                ' SqlClient binds parameters by name, so adding them in a different order from the
                ' SQL text is fine.
                Dim p12 As SqlParameter = cmd.Parameters.AddWithValue("@CodeTypeId", CodeTypeId)
                Dim p13 As SqlParameter = cmd.Parameters.AddWithValue("@CodeTEXT", Code)
                Dim p14 As SqlParameter = cmd.Parameters.AddWithValue("@CodeDESCRIPTION", Description)
                If gConnection.State = ConnectionState.Closed Then
                    cmd.Connection.Open()
                End If
                cmd.ExecuteNonQuery()
                gConnection.Close()
            Else
                If Not basic_Validate.sub_Combo_Box(cboCode, " Code") Then Exit Sub

                Dim msg = "Are you sure you want to add " + cboCode.Text + " to this question?"
                Dim StartUpResult = MsgBox(msg, MsgBoxStyle.YesNo, "Add Code")
                ' Answering No leaves the dialog open with nothing saved.
                If StartUpResult = MsgBoxResult.No Then Exit Sub

                ' The selected item's value is converted to Long and appended as a number. For
                ' example, a value of 42 gives the statement "INSERT INTO CodeList_Screening
                ' (CodeValueId) SELECT 42".
                Dim ID As Long = DirectCast(Me.cboCode.SelectedItem, Combo_Item).Item_Value
                sql = "INSERT INTO CodeList_Screening (CodeValueId) SELECT " & CStr(ID)
                Dim cmd As New SqlCommand(sql, gConnection)
                If gConnection.State = ConnectionState.Closed Then
                    cmd.Connection.Open()
                End If
                Dim ExecInt As Integer = cmd.ExecuteNonQuery
                gConnection.Close()

            End If
        Catch ex As Exception
            ' Exit Sub skips the clearing and closing below, so the dialog stays open with the
            ' user's input intact.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
            Exit Sub
        End Try
        
        SetFocusToControl("&Add")
        ' frmDiagnosis is reloaded only when txtSource holds text, and it uses the same type id
        ' that was saved.
        If txtSource.Text <> "" Then
            frmDiagnosis.LoadDiagnosis(CInt(txtActivityTypeId.Text))
        End If

        txtCode.Text = ""
        txtDescription.Text = ""
        txtSource.Text = ""
        Me.Close()
    End Sub

    Private Sub frmAddDiagnosis_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Cleared here and set on Load, so the flag tracks whether the dialog is currently shown.
        _IsFormOpened = False
    End Sub

    Private Sub frmAddDiagnosis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _IsFormOpened = True
    End Sub
End Class
