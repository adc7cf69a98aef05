' Lists image categories (MetaData rows with ukey '23') in a combo box when the form loads, and on
' a confirmed request deletes the chosen category. The delete removes its MetaData row and clears
' the matching ImageCategory in DocumentImages, both in one transaction. Each handler uses the
' shared gConnection, opening it if closed and closing it when done.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Public Class frmDeleteImageCategory

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the form without touching the database.
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' With nothing selected, reading Item_Text below would fail.
        If IsNothing(cboCategory.SelectedItem) = True Then
            Exit Sub
        End If
        Dim sCatName As String
        Dim myBox As Combo_Item
        myBox = cboCategory.SelectedItem
        sCatName = myBox.Item_Text
        Dim strMsg As String
        strMsg = "Delete Category" + vbCrLf + sCatName + Chr(13) + "Are you sure?"

        If (MsgBox(strMsg, MsgBoxStyle.YesNo, "Confirm") = MsgBoxResult.No) Then
            Exit Sub
        End If

        Dim iCatID As Long
        ' Item_Value holds the MetaDataID that the Load handler stored with each entry.
        iCatID = CType(cboCategory.SelectedItem, Combo_Item).Item_Value
        Dim strUpdate As String
        strUpdate = "Update DocumentImages Set ImageCategory = NULL Where ImageCategory = " & iCatID & ""
        Dim strDeleteCatID As String
        strDeleteCatID = ""
        Dim dbCmd As SqlCommand
        dbCmd = New SqlCommand
        Dim sqlTrans As SqlClient.SqlTransaction

        Me.Cursor = Cursors.WaitCursor
        If gConnection.State = ConnectionState.Closed Then
            gConnection.Open()
        End If
        ' Both statements share this transaction, so the category row and its image references are
        ' changed together, or not at all.
        sqlTrans = gConnection.BeginTransaction()
        dbCmd.Transaction = sqlTrans
        dbCmd.Connection = gConnection
        Try
            strDeleteCatID = "Delete from MetaData where MetaDataID = " & iCatID
            dbCmd.CommandText = strDeleteCatID
            Dim i As Integer
            i = dbCmd.ExecuteNonQuery
            dbCmd.CommandText = strUpdate
            dbCmd.ExecuteNonQuery()
            sqlTrans.Commit()
        Catch ex As Exception
            ' Rollback undoes whichever statement already ran. After the error is reported,
            ' execution continues to the cleanup below.
            sqlTrans.Rollback()
            Me.Cursor = Cursors.Default
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        ' Cleanup runs after both a commit and a caught failure. The connection is closed even if
        ' it was already open before this handler ran.
        gConnection.Close()
        dbCmd.Dispose()
        sqlTrans.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmDeleteImageCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dReader As SqlDataReader
        Dim strSQL As String
        Dim strCatName As String
        Dim iCatID As Long
        Try
            ' Every image category is listed so that any of them can be chosen.
            strSQL = "Select MetaDataID, MetaData  From MetaData Where ukey ='23'"
            strCatName = ""
            Dim dbCmd As SqlCommand
            dbCmd = New SqlCommand(strSQL, gConnection)
            cboCategory.Properties.Items.Clear()
            dbCmd.CommandType = CommandType.Text
            If (gConnection.State = ConnectionState.Closed) Then
                dbCmd.Connection.Open()
            End If
            dReader = dbCmd.ExecuteReader
            Dim cstName As String
            While dReader.Read
                cstName = ""
                ' Rows whose MetaDataID is null are skipped. Every other row becomes a Combo_Item
                ' pairing the ID with its MetaData text.
                If Not dReader.IsDBNull(0) Then
                    iCatID = dReader.GetValue(0)
                    cstName = dReader.GetString(1)
                    cboCategory.Properties.Items.Add(New Combo_Item(iCatID, cstName))
                End If
            End While
            dReader.Close()
            dbCmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            ' Closing here covers failures that happen before the close inside the Try is reached.
            gConnection.Close()
        End Try
    End Sub
End Class
