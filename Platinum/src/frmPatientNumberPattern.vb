Imports GlobalSettings.GSetting

Public Class frmPatientNumberPattern

    ' The system size; "Small" systems number cases rather than patients.
    Private sysbio As String = ""

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmPatientNumberPattern_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call FormatForm(Me)
        If sysbio = "Small" Then
            Me.Text = "Set Case Number Pattern"
        End If
    End Sub

    ''' <summary>
    ''' Stores code 1, 2 or 3, in option order, in the text box of the default frmOptions
    ''' instance, then closes.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As System.Object, e As System.EventArgs) Handles btnUpdate.Click
        ' The first option starts checked, so one branch always runs.
        If optTwoDigitYr.Checked Then
            My.Forms.frmOptions.txtPatientNumberPattern.Text = CStr(1)
        ElseIf optFourDigitYear.Checked Then
            My.Forms.frmOptions.txtPatientNumberPattern.Text = CStr(2)
        ElseIf optLastYearNumber.Checked Then
            My.Forms.frmOptions.txtPatientNumberPattern.Text = CStr(3)
        End If
        Me.Close()
    End Sub
End Class
