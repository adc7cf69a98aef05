Imports System.Data.SqlClient
Public Class frmAddHeightWeight
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        'Check for valid data.
        If ReturnDevXDateEditValue(Me.deRecordDate, "Record Date") = False Then
            Exit Sub
        End If

        ' At least one value is required. The other is saved as an empty string.
        If Trim(txtHeight.Text) = "" And Trim(txtWeight.Text) = "" Then
            Dim nResponse = MsgBox("Please enter either a height or a weight measurement.", MsgBoxStyle.Exclamation, "Add Height/Weight")
            Exit Sub
        End If

        'get form data
        Dim nPatientID As Long = CType(frmPlatinum.cboPatient.SelectedItem, clsComboBoxItem).cdValue
        Dim dRecordDate As Date = deRecordDate.DateTime
        Dim strHeight As String = "" & Trim(txtHeight.Text)
        Dim strWeight As String = "" & Trim(txtWeight.Text)

        Dim strSQL As String
        Dim oCommand As SqlCommand
        Try
            strSQL = "insert into patientHeightWeight (nPatientID,dRecordDate,strHeight,strWeight) values (@nPatientID,@dRecordDate,@strHeight,@strWeight)"
            oCommand = New SqlCommand(strSQL, goCon)
            oCommand.Parameters.AddWithValue("@nPatientID", nPatientID)
            oCommand.Parameters.AddWithValue("@dRecordDate", dRecordDate)
            oCommand.Parameters.AddWithValue("@strHeight", strHeight)
            oCommand.Parameters.AddWithValue("@strWeight", strWeight)
            If goCon.State = ConnectionState.Closed Then
                oCommand.Connection.Open()
            End If
            oCommand.ExecuteNonQuery()
            goCon.Close()

        Catch ex As Exception
            ' Error number 5 is treated as a connection failure. This path shows where to check
            ' the connection string and does not close goCon.
            If Err.Number = 5 Then
                Dim ConFile As String = IIf(gcEngine = "SQL", "SQL Con.vb", "DataModule.vb")
                Dim SQLorAccess As String = IIf(gcEngine = "SQL", "11", "9")
                Dim strMsg As String = "Could not connect to Database." + vbCrLf + "Check connection string in " + ConFile + " at line " + SQLorAccess
                Dim nResponse = MsgBox(strMsg, MsgBoxStyle.Exclamation, "Database Connection")
                Exit Sub
            Else
                goCon.Close()
                LogError(Me, ex.StackTrace, ex.Message, True, "")
                Exit Sub
            End If
        End Try

        'refresh patient height and weight
        frmPlatinum.GetHeightWeight(nPatientID)
        ' Row 0 is shown as the latest reading, formatted as "cell1 / cell2 cell3".
        If frmPlatinum.GridView26.RowCount > 0 Then
            frmPlatinum.tePatientHeightWeight.Text = frmPlatinum.GridView26.Rows(0).Cells(1).Value & " / " + frmPlatinum.GridView26.Rows(0).Cells(2).Value & " " & frmPlatinum.GridView26.Rows(0).Cells(3).Value
        Else
            frmPlatinum.tePatientHeightWeight.Text = "...no data..."
        End If

        ' Reached only after a successful insert. On error the dialog stays open so the entry can
        ' be retried.
        Me.Dispose()

    End Sub

    Private Sub frmAddHeightWeight_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Turn off the height/weight form flag.
        gbHeightWeightFormOpen = False

    End Sub

    Private Sub frmAddHeightWeight_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Turn on the height/weight form flag.
        gbHeightWeightFormOpen = True

        deRecordDate.DateTime = Today
        txtHeight.Text = ""
        txtWeight.Text = ""

    End Sub

End Class
