' Loads a tab-delimited text file into DataGridView1, one grid row per line, and lists the
' non-empty values of its first row in lbFileColumns as source columns. The user drags a name from
' that list onto dgvFieldMapping, whose rows hold target field names; the drop writes the name
' into column 1 and its list position into column 2. RowCurrent links the two steps: a mouse-up on
' the mapping grid records the current row, and a later drop writes into that row.
Imports System.IO

Partial Public Class frmImport
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Mapping row last clicked; it starts at 0, so a drop before any click fills the first row.
    ''' </summary>
    Private RowCurrent As Integer

    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuOpenFile.ItemClick
        ' Clearing both first keeps a newly opened file from adding to the previous file's rows
        ' and header names.
        DataGridView1.Rows.Clear()
        lbFileColumns.Items.Clear()
        ReadDataFromTextFile()
        ' This also runs after a cancelled dialog or a failed read, and then shows the count of
        ' the cleared grid.
        statusTotalRecords.Caption = "Rows: " + CStr(DataGridView1.RowCount)
    End Sub


    Private Sub ReadDataFromTextFile()

        Dim RowValues() As String
        Dim FILE_NAME As String
        Dim TextLine As String
        Dim triedtoread As Integer
        Dim i As Integer

        Try


            TextLine = ""

            ' Cancel exits before the wait form or cursor change, so there is nothing to undo.
            If ofdChooseFile.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            FILE_NAME = ofdChooseFile.FileName.ToString()
            frmWait.Show()
            frmWait.Refresh()


            Me.Cursor = Cursors.WaitCursor

            If System.IO.File.Exists(FILE_NAME) = True Then

                Using objReader As New StreamReader(FILE_NAME)
                ' Peek returns -1 only at end of stream, so every line is read, including a last
                ' line with no trailing newline.
                Do While objReader.Peek() <> -1
                    TextLine = objReader.ReadLine()
                    ' For example, "Smith<tab>John<tab><tab>A" gives four values, the third empty,
                    ' filling one grid row in order.
                    RowValues = Split(TextLine, vbTab)

                    triedtoread = DataGridView1.Rows.Add(RowValues)

                Loop
                objReader.Close()
                End Using
                ' Row 0 is taken as the header row, and its empty cells are skipped.
                For i = 0 To DataGridView1.Columns.Count() - 1
                    If CStr(DataGridView1.Rows(0).Cells(i).Value) = "" Then
                        Continue For
                    Else
                        lbFileColumns.Items.Add(DataGridView1.Rows(0).Cells(i).Value)
                    End If
                Next

            Else
                Me.Cursor = Cursors.Default
                frmWait.Close()
                MsgBox("File does not exist!", MsgBoxStyle.OkOnly)
            End If

        Catch ex As Exception
            ' The method does not return here but goes on past the Try, so the wait form is closed
            ' again below.
            frmWait.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

            Me.Cursor = Cursors.Default
        End Try

        ' Reached after success, a missing file or a caught error, so each path except cancel ends
        ' with the wait form closed and the default cursor.
        frmWait.Close()


        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetColumnNames()
    End Sub
    Private Sub GetColumnNames()

        ' Target fields are listed in the order of the import's insert, and RowCurrent refers to these row indexes.
        dgvFieldMapping.Rows.Add("LastName")
        dgvFieldMapping.Rows.Add("FirstName")
        dgvFieldMapping.Rows.Add("MiddleInitial")
        dgvFieldMapping.Rows.Add("SSN")
        dgvFieldMapping.Rows.Add("EMailAddress")
        dgvFieldMapping.Rows.Add("Phone")
        dgvFieldMapping.Rows.Add("Sex")
        dgvFieldMapping.Rows.Add("BirthDate")
        dgvFieldMapping.Rows.Add("Address1")
        dgvFieldMapping.Rows.Add("Address2")
        dgvFieldMapping.Rows.Add("Address3")
        dgvFieldMapping.Rows.Add("City")
        dgvFieldMapping.Rows.Add("Occupation")
        dgvFieldMapping.Rows.Add("Insurance")
        dgvFieldMapping.Rows.Add("Notes")
        dgvFieldMapping.Rows.Add("EmergencyName")
        dgvFieldMapping.Rows.Add("ReferredFrom")
        dgvFieldMapping.Rows.Add("ReferredTo")
        dgvFieldMapping.Rows.Add("State")
        dgvFieldMapping.Rows.Add("Zip")
        dgvFieldMapping.Rows.Add("EmergencyPhone")
        dgvFieldMapping.Rows.Add("Country")
    End Sub

    Private Sub ListBox1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lbFileColumns.DragOver
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Move
            ' Screen coordinates from the event are converted to list coordinates to select the
            ' item under the pointer.
            lbFileColumns.SelectedIndex = lbFileColumns.IndexFromPoint(lbFileColumns.PointToClient(New Point(e.X, e.Y)))
        End If
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbFileColumns.MouseDown
        ' The selected item's text is the drag payload; the drop handler both shows it and matches
        ' it back against the list.
        lbFileColumns.DoDragDrop(lbFileColumns.Text, DragDropEffects.Move Or DragDropEffects.Copy)
    End Sub

    Private Sub AxDataGridView2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgvFieldMapping.DragDrop
        Dim I As Integer
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            ' The value goes into RowCurrent, not into the row under the pointer.
            dgvFieldMapping.Rows(RowCurrent).Cells(1).Value = e.Data.GetData(DataFormats.Text).ToString
            For I = 0 To lbFileColumns.Items.Count - 1
                If lbFileColumns.Items.Item(I).ToString = e.Data.GetData(DataFormats.Text).ToString Then
                    ' Stores the header's position in lbFileColumns, not its grid column. Empty headers
                    ' were never listed, so the two can differ. With duplicate headers, the first
                    ' match wins.
                    dgvFieldMapping.Rows(RowCurrent).Cells(2).Value = I
                    Return
                End If
            Next

        End If

    End Sub


    Private Sub AxDataGridView2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgvFieldMapping.DragEnter
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            ' Only text drags are accepted, so the drop handler can always read a string.
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub AxDataGridView2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvFieldMapping.MouseUp
        RowCurrent = dgvFieldMapping.CurrentRow.Index
    End Sub

    Private Sub AxDataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvFieldMapping.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Only the name cell is cleared; the list index in column 2 stays as it was.
            dgvFieldMapping.Rows(dgvFieldMapping.CurrentRow.Index).Cells(1).Value = ""
        End If
    End Sub
End Class
