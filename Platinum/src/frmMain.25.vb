' Loads the stored settings of the database chosen in cboDBList and shows them in the fourth
' column of the parameter grid on the settings form. The selected item's value is sent as @DBID to
' spGetCurrentDBValues, the result is filled into a "ComboData" table, and the first row's columns
' are copied one per grid row. On any failure the shared connection is closed, the error goes to
' CreateErrorEMailMessage and the method exits.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSpellChecker
Imports System.Windows.Forms
Imports Microsoft.Office.Interop.Word
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraReports.Interfaces
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Repository
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboDBList As System.Windows.Forms.ComboBox

    Private Sub GetCurrentDBValues()


        ' This runs outside both Try blocks, so an empty selection raises to the caller.
        Dim ID As Long = CType(cboDBList.SelectedItem, Combo_Item).Item_Value

        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        ds.Dispose()

        '' GET CURRENT DB VALUES ''
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey
        da.SelectCommand = New SqlCommand("spGetCurrentDBValues", gConnection)

        Try

            ' gConnection is opened only when it isn't already open. Both the success path and the
            ' error paths close it again.
            If Not gConnection.State = ConnectionState.Open Then gConnection.Open()

            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.AddWithValue("@DBID", ID)

        Catch ex As Exception

            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

            Exit Sub

        End Try


        Try
            ' i first holds the row count that Fill returns. It is then reused as the loop index.
            Dim i As Integer = da.Fill(ds, "ComboData")
            da.Dispose()
            gConnection.Close()

            Dim lDataTable As DataTable
            lDataTable = ds.Tables("ComboData")

            ' Only row 0 is read. With no rows, the grid is left unchanged.
            If lDataTable.Rows.Count > 0 Then

                ' Column i maps to grid row i, so the procedure's column order must match the
                ' grid's row order. For example, five columns fill cell 3 of rows 0 to 4, and a
                ' grid with fewer rows raises an error that is caught below.
                For i = 0 To ds.Tables("ComboData").Columns.Count - 1


                    Dim lGrid As DataGridView
                    lGrid = My.Forms.frmDBSettings.ParamGrid

                    '''''''''''''''''''''
                    'IS THIS A DATE ITEM ''
                    '''''''''''''''''''''

                    Dim t As Type = ds.Tables("ComboData").Columns(i).DataType


                    If Not t.Name = "DateTime" Then


                        ' Concatenating with "" turns DBNull into an empty cell.
                        lGrid.Rows(i).Cells(3).Value = "" & ds.Tables("ComboData").Rows(0).Item(ds.Tables("ComboData").Columns(i).ToString)

                    Else

                        Dim savedate As String = ""
                        savedate = "" & ds.Tables("ComboData").Rows(0).Item(ds.Tables("ComboData").Columns(i).ToString)

                        If Not savedate = "" Then

                            ' The text is parsed again with DateValue, which drops any time part,
                            ' and is then written in the default date format.
                            savedate = String.Format("{0}", DateValue(savedate))

                        Else

                            savedate = ""

                        End If

                        lGrid.Rows(i).Cells(3).Value = "" & savedate

                    End If

                    lGrid = Nothing

                Next

            End If

            lDataTable = Nothing

        Catch ex As Exception

            gConnection.Close()

            CreateErrorEMailMessage(Me, "An error has occurred accessing the dataset.", ex.Message, True, "")

            Exit Sub

        End Try

        ds.Dispose()

    End Sub

End Class
