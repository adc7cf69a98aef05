Imports FusionDashboards.ImageConverter

Public Class frmConcurrency

    ''' <summary>
    ''' Set when the user accepts the changes, so the caller knows the record was overwritten.
    ''' </summary>
    Public Changed As Boolean
    ''' <summary>
    ''' Closes the current instance of the concurrency form.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Activates when the form first loads. Attempts to change font.
    ''' Constructs a for-if loop around the DataGridView hiding identical
    ''' rows for ease of readability.
    ''' </summary>
    Private Sub frmConcurrency_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call ChangeFormFont(Me, "PLACEHOLDER")
        Call DoubleBufferForm(Me)
        Try
            ' With adding rows switched off, Rows.Count covers only the filled rows.
            For row As Integer = 0 To dgvConcurrency.Rows.Count - 1
                ' Column 1 is Original, 2 is Your Changes and 3 is Current Values, so reordering
                ' the designer columns breaks this check. A row is hidden when the other user left
                ' the field as it was, or when this user did.
                If dgvConcurrency(1, row).Value = dgvConcurrency(3, row).Value Or dgvConcurrency(1, row).Value = dgvConcurrency(2, row).Value Then
                    dgvConcurrency.Rows(row).Visible = False
                End If
            Next
        Catch ex As Exception
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves data in the appropriate sections of the program.
    ''' </summary>
    ''' <remarks>
    ''' This code is going to be repeated a lot. There isn't a good way
    ''' to simplify this code snippet into a call to a separate function
    ''' due to variable naming structures.
    ''' </remarks>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Changed = True
        ' This hidden box picks the record to overwrite. Any other text saves nothing, yet Changed
        ' stays True and the form still closes.
        Select Case txtUpdate.Text
            Case "Location"
                My.Forms.frmLocations.UpdateLocationInfoOverride()

            Case "Provider"
                My.Forms.frmProviders.UpdateProviderInfoOverride()

            Case "User"
                My.Forms.frmUsers.UpdateUserInfoOverride()

            Case "Patient"
                My.Forms.frmMain.UpdatePatientOverride()

            Case "Referring Provider"
                My.Forms.frmReferringProvider.UpdateReferringProvider()

            Case "Insurance Provider"
                My.Forms.frmInsuranceCompany.UpdateInsuranceCompany()
        End Select
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub ChangeFormFont(ByVal frm As Form, ByVal fontName As String)
        frm.Font = New Font(fontName, frm.Font.Size)
    End Sub

    Private Sub DoubleBufferForm(ByVal frm As Form)
        GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(frm, True, Nothing)
    End Sub
End Class
