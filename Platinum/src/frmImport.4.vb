' Value helpers and a pre-import check that gates the import on the field mapping in
' dgvFieldMapping, the chosen append or insert option and the rows loaded in DataGridView1.
Imports OSSMTP_Plus.OutlookRelayMail
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI

Partial Public Class frmImport
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Input only gates the result: a non-numeric Input gives DBNull whatever comp holds. Otherwise
    ''' Mid cuts comp from the 1-based position pos, so comp "AB123" with pos 3 gives "123", still a
    ''' string.
    ''' </summary>
    Private Function Convert_DBNull_To_Integer(ByVal Input As Object, ByVal comp As Object, ByVal pos As Object) As Object
        If IsNumeric(Input) = True Then
            If Not (IsDBNull(comp)) Then
                Return Mid(CStr(comp), CInt(pos))
            Else
                Return DBNull.Value
            End If
        Else
            Return DBNull.Value
        End If
    End Function

    ''' <summary>
    ''' Uses the same numeric gate on Input, then returns comp lowercased, or DBNull when comp is
    ''' DBNull.
    ''' </summary>
    Private Function Convert_DBNull_To_String(ByVal Input As Object, ByVal comp As Object) As Object
        If IsNumeric(Input) = True Then
            If Not (IsDBNull(comp)) Then
                Return LCase(CStr(comp))
            Else
                Return DBNull.Value
            End If
        Else
            Return DBNull.Value
        End If
    End Function

    Private Function Convert_DBNull_To_String_as_Vendor(ByVal Input As Object, ByVal comp As Object) As Object
        If IsNumeric(Input) = True Then
            If Not (IsDBNull(comp)) Then
                Return LCase(CStr(comp))
            Else
                Return DBNull.Value
            End If
        Else
            Return DBNull.Value
        End If
    End Function

#Region "Validate"

    ''' <summary>
    ''' Returns True only when at least one mapping row has a non-empty second cell, a mode option
    ''' is checked, and the first two mapping rows hold numeric column indexes.
    ''' </summary>
    Private Function ckImport() As Boolean
        Dim bFlg As Boolean = False
        Dim bv1 As Object
        Dim bv2 As Object
        For i = 0 To dgvFieldMapping.RowCount - 1
            If dgvFieldMapping.Rows(i).Cells(1).Value <> "" Then
                bFlg = True
                Exit For
            End If
        Next

        If optAppend.Checked = False And optInsert.Checked = False Then
            bFlg = False
        Else
            bv1 = dgvFieldMapping.Rows(0).Cells(2).Value
            If IsNumeric(bv1) = True Then

            Else
                bFlg = False
                Return bFlg
            End If
            bv2 = dgvFieldMapping.Rows(1).Cells(2).Value
            If IsNumeric(bv2) = True Then

            Else
                bFlg = False
                Return bFlg
            End If

            ' Each data row from index 1 on must have non-empty values in both mapped columns. One
            ' blank value fails the whole check.
            For i = 1 To DataGridView1.RowCount - 1
                bv1 = DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(0).Cells(2).Value).Value
                bv2 = DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(1).Cells(2).Value).Value
                If CStr(bv1) = "" Or CStr(bv2) = "" Then
                    bFlg = False
                    Return bFlg
                End If
            Next

        End If

        Return bFlg
    End Function

#End Region

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
