' Lets the user fill a treatment-plan grid by picking entries from combo boxes listing plan names,
' groups, treatment types, dosages, frequencies and durations, each list read from its own
' database table. Every list is read through the shared gConnection, which each loader opens only
' when it is closed and closes when it finishes. Picking an entry in the group, treatment, dosage,
' duration or frequency combo writes that text into gridTreatment's current cell. The add buttons
' call AddNew with a fixed index that chooses the table, insert the typed value and then reload
' the matching combo. Errors in loading, inserting and leaving a cell go to
' CreateErrorEMailMessage and are not rethrown.
Partial Public Class frmTreatmentPlan
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Written only by the grid's MouseDown handler: True after a press that misses every cell,
    ''' False after a press that lands on a cell.
    ''' </summary>
    Dim mblGridSelected As Boolean

    ''' <summary>
    ''' WithEvents lets the handlers below attach to these controls through Handles clauses. The
    ''' grid handlers attach to gridTreatment rather than to this field.
    ''' </summary>
    Friend WithEvents cmbPlanName As System.Windows.Forms.ComboBox
    Friend WithEvents dgvTreatmentPlan As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A DevExpress DateEdit. The CellLeave handler hides it when the grid's current column is 2.
    ''' </summary>
    Friend WithEvents RichEditControl1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTreatment As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDosage As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDuration As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFrequency As System.Windows.Forms.ComboBox

    Private Sub dgvTreatmentPlan_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles gridTreatment.CellLeave

        Try

            ' X is the column index and Y is the row index. Both are read while the cell being
            ' left is still current.
            Dim col As Integer = gridTreatment.CurrentCellAddress.X
            Dim row As Integer = gridTreatment.CurrentCellAddress.Y

            ' Only leaving column 2 does anything: it hides RichEditControl1. Columns 0 and 1, and
            ' any other column, fall through with no action.
            Select Case col
                Case 0
                Case 1
                Case 2
                    RichEditControl1.Visible = False
            End Select

        Catch ex As Exception
            ' Reports the stack trace instead of the message. The exception is not rethrown, so
            ' the grid carries on with the cell change.
            CreateErrorEMailMessage(Me, ex.StackTrace, "", True, CStr(True))
        End Try

    End Sub

    ''' <summary>
    ''' Prompts for a value and inserts it into the ColumnName column of the table that intCombo
    ''' selects: 0 TreatmentPlanName, 1 TreatmentType, 3 Dosage, 4 Frequency, 5 Duration. It then
    ''' reloads the matching combo. Index 6 adds the text only to cboPlanNames and returns before
    ''' any database work.
    ''' </summary>
    Private Sub AddNew(intCombo As Integer)

        Dim strNew As String = ""

        Dim sql As String = ""


        Dim strColumn As String
        strColumn = ""

        Dim strTable As String
        strTable = ""

        Select Case intCombo
            Case 0
                ' Trim runs before the empty check. An entry of only spaces, or a cancelled
                ' InputBox, therefore stops here with a message and no insert.
                strNew = Trim(InputBox("Enter New Treatment Plan", "New Plan", ""))
                If strNew = "" Then
                    MsgBox("Nothing entered", MsgBoxStyle.Information, "Information")
                    Exit Sub
                End If
                ' Caps the trimmed value at 50 characters. For example, a 60-character entry keeps
                ' its first 50 characters and drops the last 10.
                If Len(strNew) > 50 Then strNew = strNew.Substring(0, 50)
                strColumn = "ColumnName"
                strTable = "TreatmentPlanName"
            Case 1
                strNew = Trim(InputBox("Enter New Treatment Type", "New Type", ""))
                If strNew = "" Then
                    MsgBox("Nothing entered", MsgBoxStyle.Information, "Information")
                    Exit Sub
                End If
                If Len(strNew) > 50 Then strNew = strNew.Substring(0, 50)
                strColumn = "ColumnName"
                strTable = "TreatmentType"
            Case 3
                strNew = Trim(InputBox("Enter New Dosage", "New Dosage", ""))
                If strNew = "" Then
                    MsgBox("Nothing entered", MsgBoxStyle.Information, "Information")
                    Exit Sub
                End If
                If Len(strNew) > 50 Then strNew = strNew.Substring(0, 50)
                strColumn = "ColumnName"
                strTable = "Dosage"
            Case 4
                strNew = Trim(InputBox("Enter New Frequency", "New Frequency", ""))
                If strNew = "" Then
                    MsgBox("Nothing entered", MsgBoxStyle.Information, "Information")
                    Exit Sub
                End If
                If Len(strNew) > 50 Then strNew = strNew.Substring(0, 50)
                strColumn = "ColumnName"
                strTable = "Frequency"
            Case 5
                strNew = Trim(InputBox("Enter New Duration", "New Duration", ""))
                If strNew = "" Then
                    MsgBox("Nothing entered", MsgBoxStyle.Information, "Information")
                    Exit Sub
                End If
                If Len(strNew) > 50 Then strNew = strNew.Substring(0, 50)
                strColumn = "ColumnName"
                strTable = "Duration"
            Case 6
                strNew = Trim(InputBox("Enter New Group", "New Group", ""))
                If strNew = "" Then
                    MsgBox("Nothing entered", MsgBoxStyle.Information, "Information")
                    Exit Sub
                End If
                If Len(strNew) > 50 Then strNew = strNew.Substring(0, 50)
                Dim i As Integer
                ' Adds the text as a plain string and selects it by setting Text. Nothing reaches
                ' the database, so the entry lasts only until LoadPlanNames next clears the list.
                i = cboPlanNames.Items.Add(strNew)
                cboPlanNames.Text = strNew
                Exit Sub
        End Select

        ' The table and column names come only from the fixed literals in the cases above. The
        ' typed text travels as the @NewValue parameter, so quotes in the entry are sent as data
        ' and not as SQL.
        sql = "Insert Into " & strTable & " (" & strColumn & ") Values (@NewValue)"

        Try
            Dim cmdNewType As New SqlClient.SqlCommand(sql, gConnection)
            cmdNewType.CommandType = CommandType.Text
            Dim prmColumn As SqlClient.SqlParameter = cmdNewType.Parameters.AddWithValue("@NewValue", strNew)
            ' Opens only when closed, so a connection that is already open is reused as it is.
            If gConnection.State = ConnectionState.Closed Then
                cmdNewType.Connection.Open()
            End If
            cmdNewType.ExecuteScalar()
            cmdNewType = Nothing
        Catch ex As Exception
            ' A failed insert is reported and execution continues: the connection is still closed
            ' and the combo is still reloaded, so the list simply shows no new entry.
            CreateErrorEMailMessage(Me, "AddNew", ex.Message, True, "")
        End Try


        ' Sits outside the Try, so it runs on success and on failure alike. The reload below then
        ' opens the connection again.
        gConnection.Close()

        ' Reloads only the combo whose table was written. That loader clears and refills its list,
        ' so the new value appears wherever the unordered SELECT happens to return it.
        Select Case intCombo
            Case 0
                LoadPlanNames()
            Case 1
                LoadTreatmentTypes()
            Case 3
                LoadDosage()
            Case 4
                LoadFrequency()
            Case 5
                LoadDuration()
        End Select

    End Sub

    ''' <summary>
    ''' Fills the pick lists when the form opens. Each Load call opens and closes the shared
    ''' connection itself, so the order of the calls carries no shared state.
    ''' </summary>
    Private Sub frmTreatmentPlan_Load() Handles MyBase.Load



        LoadPlanNames()
        LoadGroups()
        LoadTreatmentTypes()
        LoadDosage()
        LoadFrequency()
        LoadDuration()


    End Sub

    ''' <summary>
    ''' Fills cboPlanNames with Combo_Item objects built from each row's ID and name. This list has
    ''' no blank first entry, whereas the other loaders add plain strings after an empty item.
    ''' </summary>
    Public Sub LoadPlanNames()
        Dim strSelect As String = "SELECT      TreatmentPlanNameID, ColumnName From TreatmentPlanName"
        cboPlanNames.Items.Clear()
        Dim myCommand As New SqlClient.SqlCommand(strSelect, gConnection)
        Try
            Dim dr As SqlClient.SqlDataReader
            Dim lID As Int64
            Dim strLst As String

            myCommand.CommandType = CommandType.Text

            ' Obtain Results

            If gConnection.State = ConnectionState.Closed Then
                myCommand.Connection.Open()
            End If
            dr = myCommand.ExecuteReader()
            With cboPlanNames
                While dr.Read

                    ' Skips rows with a NULL ID. A NULL name is not checked, so GetString(1)
                    ' throws on it, and the catch ends the load with the rows read so far kept in
                    ' the list.
                    If Not dr.IsDBNull(0) Then

                        lID = dr.GetValue(0)
                        strLst = "" & dr.GetString(1)

                        .Items.Add(New Combo_Item(lID, strLst))
                    End If

                End While
            End With
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, "LoadPlanNames", ex.Message, True, "")
        End Try

        myCommand = Nothing

        ' Sits outside the Try, so the shared connection is closed even when the read fails. The
        ' next loader reopens it because it finds it closed.
        gConnection.Close()

    End Sub

    Public Sub LoadDuration()
        Dim strSelect As String = "SELECT      DurationID, ColumnName From Duration"
        cmbDuration.Items.Clear()
        ' An empty first item gives the user a blank choice. The list therefore holds the blank
        ' followed by every row with a non-null ID.
        Dim i As Integer = cmbDuration.Items.Add("")
        Dim myCommand As New SqlClient.SqlCommand(strSelect, gConnection)
        Try
            Dim dr As SqlClient.SqlDataReader
            Dim lID As Int64
            Dim strLst As String

            myCommand.CommandType = CommandType.Text

            ' Obtain Results

            If gConnection.State = ConnectionState.Closed Then
                myCommand.Connection.Open()
            End If
            dr = myCommand.ExecuteReader()
            With cmbDuration
                While dr.Read

                    If Not dr.IsDBNull(0) Then

                        lID = dr.GetValue(0)
                        strLst = "" & dr.GetString(1)

                        i = .Items.Add(strLst)
                    End If

                End While
            End With
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, "LoadDuration", ex.Message, True, "")
        End Try

        myCommand = Nothing

        gConnection.Close()

    End Sub

    Public Sub LoadFrequency()
        Dim strSelect As String = "SELECT      FrequencyID, ColumnName From Frequency"
        cmbFrequency.Items.Clear()
        ' Same blank first entry as the other lookup lists. For example, with three rows in
        ' Frequency the combo holds four items.
        cmbFrequency.Items.Add("")
        Dim myCommand As New SqlClient.SqlCommand(strSelect, gConnection)
        Try
            Dim dr As SqlClient.SqlDataReader
            Dim lID As Int64
            Dim strLst As String

            myCommand.CommandType = CommandType.Text

            ' Obtain Results

            If gConnection.State = ConnectionState.Closed Then
                myCommand.Connection.Open()
            End If
            dr = myCommand.ExecuteReader()
            With cmbFrequency
                While dr.Read

                    If Not dr.IsDBNull(0) Then

                        lID = dr.GetValue(0)
                        strLst = "" & dr.GetString(1)

                        Dim i As Integer = .Items.Add(strLst)
                    End If

                End While
            End With
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, "LoadFrequency", ex.Message, True, "")
        End Try

        myCommand = Nothing

        gConnection.Close()

    End Sub

    Public Sub LoadDosage()
        Dim strSelect As String = "SELECT      DosageID, ColumnName From Dosage"
        cmbDosage.Items.Clear()
        ' The blank entry goes in before the query runs, so it stays in the list even if the read
        ' fails.
        Dim i As Integer = cmbDosage.Items.Add("")
        Dim myCommand As New SqlClient.SqlCommand(strSelect, gConnection)
        Try
            Dim dr As SqlClient.SqlDataReader
            Dim lID As Int64
            Dim strLst As String

            myCommand.CommandType = CommandType.Text

            ' Obtain Results

            If gConnection.State = ConnectionState.Closed Then
                myCommand.Connection.Open()
            End If
            dr = myCommand.ExecuteReader()
            With cmbDosage
                While dr.Read

                    If Not dr.IsDBNull(0) Then

                        lID = dr.GetValue(0)
                        strLst = "" & dr.GetString(1)

                        i = .Items.Add(strLst)
                    End If

                End While
            End With
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, "LoadDosage", ex.Message, True, "")
        End Try

        myCommand = Nothing

        gConnection.Close()

    End Sub

    Public Sub LoadTreatmentTypes()
        Dim strSelect As String = "SELECT      TreatmentTypeID, ColumnName From TreatmentType"
        cmbTreatment.Items.Clear()
        ' Added before the reader runs, so the blank is always item 0 and the first treatment type
        ' is item 1.
        Dim i As Integer = cmbTreatment.Items.Add("")
        Dim myCommand As New SqlClient.SqlCommand(strSelect, gConnection)
        Try
            Dim dr As SqlClient.SqlDataReader
            Dim lID As Int64
            Dim strLst As String

            myCommand.CommandType = CommandType.Text

            ' Obtain Results

            If gConnection.State = ConnectionState.Closed Then
                myCommand.Connection.Open()
            End If
            dr = myCommand.ExecuteReader()
            With cmbTreatment
                While dr.Read

                    If Not dr.IsDBNull(0) Then

                        lID = dr.GetValue(0)
                        strLst = "" & dr.GetString(1)

                        .Items.Add(strLst)
                    End If

                End While
            End With
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, "LoadTreatmentTypes", ex.Message, True, "")
        End Try

        myCommand = Nothing

        gConnection.Close()

    End Sub

    Public Sub LoadGroups()
        ' Reads TPLGroup, a table that AddNew never inserts into. AddNew's index 6 puts new group
        ' text into cboPlanNames instead.
        Dim strSelect As String = "SELECT      GroupID, ColumnName From TPLGroup"
        cmbGroup.Items.Clear()
        Dim i As Integer = cmbGroup.Items.Add("")
        Dim myCommand As New SqlClient.SqlCommand(strSelect, gConnection)
        Try
            Dim dr As SqlClient.SqlDataReader
            Dim lID As Int64
            Dim strLst As String

            myCommand.CommandType = CommandType.Text

            ' Obtain Results

            If gConnection.State = ConnectionState.Closed Then
                myCommand.Connection.Open()
            End If
            dr = myCommand.ExecuteReader()
            With cmbGroup
                While dr.Read

                    If Not dr.IsDBNull(0) Then

                        lID = dr.GetValue(0)
                        strLst = "" & dr.GetString(1)

                        i = .Items.Add(strLst)
                    End If

                End While
            End With
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, "LoadGroups", ex.Message, True, "")
        End Try

        myCommand = Nothing

        gConnection.Close()

    End Sub

    Private Sub cmbGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroup.SelectedIndexChanged

        ' Writes the chosen group into whichever cell is current, whatever its column. With no
        ' current cell the address is (-1, -1), Rows(-1) throws, and nothing here catches the
        ' exception.
        Dim col As Integer = gridTreatment.CurrentCellAddress.X
        Dim row As Integer = gridTreatment.CurrentCellAddress.Y

        gridTreatment.Rows(row).Cells(col).Value = cmbGroup.Text

    End Sub

    Private Sub dgvTreatmentPlan_MouseDown(sender As Object, e As MouseEventArgs) Handles gridTreatment.MouseDown

        ' Starts True and is cleared only when the hit test finds a cell, so presses on headers or
        ' on empty grid area leave it True. HitTest takes the mouse coordinates relative to the
        ' grid.
        mblGridSelected = True
        Dim hti As DataGridView.HitTestInfo
        hti = gridTreatment.HitTest(e.X, e.Y)
        If hti.Type = DataGridViewHitTestType.Cell Then
            mblGridSelected = False
        End If

    End Sub

    Private Sub cmbPlanName_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAddPlan.ItemClick

        ' Index 0 makes AddNew insert into TreatmentPlanName and then reload cboPlanNames.
        AddNew(0)

    End Sub

    Private Sub cmbTreatment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTreatment.SelectedIndexChanged

        ' Same pattern as the group combo: the selected text overwrites the current grid cell,
        ' with no check that the cell's column holds treatment types.
        Dim col As Integer = gridTreatment.CurrentCellAddress.X
        Dim row As Integer = gridTreatment.CurrentCellAddress.Y

        gridTreatment.Rows(row).Cells(col).Value = cmbTreatment.Text

    End Sub

    Private Sub cmbDosage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDosage.SelectedIndexChanged

        ' The dosage text lands in the current cell whatever its column, so the user must place
        ' the cell before picking a dosage.
        Dim col As Integer = gridTreatment.CurrentCellAddress.X
        Dim row As Integer = gridTreatment.CurrentCellAddress.Y

        gridTreatment.Rows(row).Cells(col).Value = cmbDosage.Text

    End Sub

    Private Sub cmbDuration_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDuration.SelectedIndexChanged

        ' Like the other combos, this writes Text and not an ID, so the grid stores the duration
        ' name itself.
        Dim col As Integer = gridTreatment.CurrentCellAddress.X
        Dim row As Integer = gridTreatment.CurrentCellAddress.Y

        gridTreatment.Rows(row).Cells(col).Value = cmbDuration.Text

    End Sub

    Private Sub cmbFrequency_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFrequency.SelectedIndexChanged

        ' The frequency text replaces any value already in the current cell.
        Dim col As Integer = gridTreatment.CurrentCellAddress.X
        Dim row As Integer = gridTreatment.CurrentCellAddress.Y

        gridTreatment.Rows(row).Cells(col).Value = cmbFrequency.Text

    End Sub

    Private Sub btnNewTreatment_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNewTreatment.ItemClick
        ' The numbers passed to AddNew must match its cases: 1 treatment type, 3 dosage, 4
        ' frequency, 5 duration. Changing a number changes which table gets the insert.
        AddNew(1)
    End Sub

    Private Sub btnNewDosage_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNewDosage.ItemClick
        ' Index 3 makes AddNew insert into Dosage and then reload cmbDosage.
        AddNew(3)
    End Sub

    Private Sub btnNewFrequency_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNewFrequency.ItemClick
        ' Index 4 makes AddNew insert into Frequency and then reload cmbFrequency.
        AddNew(4)
    End Sub

    Private Sub btnNewDuration_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNewDuration.ItemClick
        ' Index 5 makes AddNew insert into Duration and then reload cmbDuration.
        AddNew(5)
    End Sub

End Class
