Imports System.IO

Partial Public Class frmImport
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents AxDataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents AxDataGridView1 As System.Windows.Forms.DataGridView

    Private RowCurrent As Integer

    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        ' Clears the previous import so rows and headers from an earlier file are not mixed in.
        AxDataGridView1.Rows.Clear()
        ListBox1.Items.Clear()
        ReadDataFromTextFile()
        ' The count includes the header row.
        BarStaticItem1.Caption = "Rows: " + CStr(AxDataGridView1.RowCount)
    End Sub


    Private Sub ReadDataFromTextFile()

        Dim RowValues() As String
        Dim FILE_NAME As String
        Dim TextLine As String
        Dim triedtoread As Integer
        Dim i As Integer

        Try


            TextLine = ""

            ' A cancelled dialog exits before the wait form or cursor change, so there is nothing
            ' to undo.
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            FILE_NAME = OpenFileDialog1.FileName.ToString()
            WaitForm1.Show()
            WaitForm1.Refresh()


            Me.Cursor = Cursors.WaitCursor

            If System.IO.File.Exists(FILE_NAME) = True Then

                Dim objReader As New StreamReader(FILE_NAME)
                Do While objReader.Peek() <> -1
                    TextLine = objReader.ReadLine()
                    ' Splits on tabs only, so quotes and embedded tabs are kept as plain text.
                    RowValues = Split(TextLine, vbTab)

                    ' Each line becomes one grid row, with values filling cells left to right.
                    triedtoread = AxDataGridView1.Rows.Add(RowValues)

                Loop
                objReader.Close()
                For i = 0 To AxDataGridView1.Columns.Count() - 1
                    ' Row 0 is the first line of the file and serves as the header row. It also
                    ' stays in the grid as data.
                    If CStr(AxDataGridView1.Rows(0).Cells(i).Value) = "" Then
                        Continue For
                    Else
                        ListBox1.Items.Add(AxDataGridView1.Rows(0).Cells(i).Value)
                    End If
                Next

            Else
                Me.Cursor = Cursors.Default
                WaitForm1.Close()
                MsgBox("File does not exist!", MsgBoxStyle.OkOnly)
            End If

        Catch ex As Exception
            WaitForm1.Close()
            errorlogfrm(Me, ex.StackTrace, ex.Message, True, "")

            Me.Cursor = Cursors.Default
        End Try

        ' Runs after both the success path and the catch path.
        WaitForm1.Close()


        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetColumnNames()
    End Sub
    Private Sub GetColumnNames()

        ' Target fields are listed in this order, and RowCurrent refers to these row indexes.
        AxDataGridView2.Rows.Add("LastName")
        AxDataGridView2.Rows.Add("FirstName")
        AxDataGridView2.Rows.Add("Address1")
        AxDataGridView2.Rows.Add("Address2")
        AxDataGridView2.Rows.Add("City")
        AxDataGridView2.Rows.Add("State")
        AxDataGridView2.Rows.Add("Zip")
        AxDataGridView2.Rows.Add("Country")
        AxDataGridView2.Rows.Add("Phone")
        AxDataGridView2.Rows.Add("MobilePhone")
        AxDataGridView2.Rows.Add("EMailAddress")
        AxDataGridView2.Rows.Add("CarrierName")
        AxDataGridView2.Rows.Add("CarrierPhone")
        AxDataGridView2.Rows.Add("PolicyNumber")
        AxDataGridView2.Rows.Add("PolicyExpires")
        AxDataGridView2.Rows.Add("Deductible")
        AxDataGridView2.Rows.Add("Occupation")
        AxDataGridView2.Rows.Add("Employer")
        AxDataGridView2.Rows.Add("")
        AxDataGridView2.Rows.Add("")
        AxDataGridView2.Rows.Add("")
        AxDataGridView2.Rows.Add("")
    End Sub

    Private Sub ListBox1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragOver
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Move
            ' Moves the selection under the pointer while dragging over the list.
            ListBox1.SelectedIndex = ListBox1.IndexFromPoint(ListBox1.PointToClient(New Point(e.X, e.Y)))
        End If
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' Drags the text of whatever item is selected when the mouse goes down.
        ListBox1.DoDragDrop(ListBox1.Text, DragDropEffects.Move Or DragDropEffects.Copy)
    End Sub

    Private Sub AxDataGridView2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AxDataGridView2.DragDrop
        Dim I As Integer
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            ' The target row is RowCurrent, taken from the last mouse-up on this grid, not from
            ' the drop point. Cell 1 gets the dragged header text.
            AxDataGridView2.Rows(RowCurrent).Cells(1).Value = e.Data.GetData(DataFormats.Text).ToString
            For I = 0 To ListBox1.Items.Count - 1
                If ListBox1.Items.Item(I).ToString = e.Data.GetData(DataFormats.Text).ToString Then
                    ' Stores the header's position in ListBox1, not its grid column. Empty headers
                    ' were never listed, so the two can differ. With duplicate headers, the first
                    ' match wins.
                    AxDataGridView2.Rows(RowCurrent).Cells(2).Value = I
                    Return
                End If
            Next

        End If

    End Sub


    Private Sub AxDataGridView2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AxDataGridView2.DragEnter
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub AxDataGridView2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AxDataGridView2.MouseUp
        RowCurrent = AxDataGridView2.CurrentRow.Index
    End Sub

    Private Sub AxDataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AxDataGridView2.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Only the header text is cleared; the stored index in cell 2 stays.
            AxDataGridView2.Rows(AxDataGridView2.CurrentRow.Index).Cells(1).Value = ""
        End If
    End Sub
End Class
