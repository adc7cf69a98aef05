Imports System.Data.SqlClient

''' <summary>
''' Lists the codes of one activity type (1 diagnoses, 2 prescriptions, 3 procedures); frmDiagnosis
''' sets txtActivityTypeId and the title before showing it.
''' </summary>
Public Class frmRecentCodes

    Private Sub frmRecentCodes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstCodes.Items.Clear()
        Dim cmd As New SqlCommand("spGetCodes_Activity_Version", gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("x_id", Val(txtActivityTypeId.Text))
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Using dr As SqlDataReader = cmd.ExecuteReader()
                While dr.Read()
                    If Not dr.IsDBNull(0) Then lstCodes.Items.Add(New Combo_Item(dr.GetValue(0), dr.GetString(1)))
                End While
            End Using
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

End Class
