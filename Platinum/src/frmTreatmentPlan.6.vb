' Lets the user build, save, reload and print treatment plans. Each plan is a set of rows in the
' Notes table, and each gridNotes row becomes one record. Saving checks the plan block and refuses
' a grid with no filled cell. If the plan name already exists, it deletes that plan's rows and
' then inserts one record per grid row. Choosing a plan in the toolbar editor or in cboPlanNames
' refills the grid from Notes rows whose Date column equals the plan's Item_Value. Every routine
' shares gConnection, opening it if closed and closing it afterwards, and reports exceptions
' through CreateErrorEMailMessage.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid

Partial Public Class frmTreatmentPlan
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Items are Combo_Item entries whose Item_Value is the plan id used for loading and deleting,
    ''' while Text is the name written with each saved row.
    ''' </summary>
    Friend WithEvents cboPlanNames As System.Windows.Forms.ComboBox
    Friend WithEvents lblPlanNameLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Saving reads cells by fixed index (0, 1, 3, 4, 5, 6), so reordering columns changes which
    ''' values reach which Notes columns.
    ''' </summary>
    Friend WithEvents gridNotes As System.Windows.Forms.DataGridView
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents cboPlanComboBoxEdit As System.Windows.Forms.ComboBox
    Friend WithEvents btnSavePlan As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' EditValue is normally a Combo_Item: Item_Value -1 starts a new sheet, any other value is a
    ''' plan id to load, and Item_Text is split on "|" for printing.
    ''' </summary>
    Friend WithEvents barPlansToolBar As DevExpress.XtraBars.BarEditItem
    Friend WithEvents btnNewPlan As System.Windows.Forms.Button

    ''' <summary>
    ''' Gates on the block check and on non-empty data, optionally replaces an existing plan, then
    ''' inserts every grid row, including blank ones, as a separate command.
    ''' </summary>
    Private Sub SavePlan(sender As Object, e As System.EventArgs) Handles btnSavePlan.Click
        'Check the treatment plan block before saving
        If Not (CheckTreatmentPlanBlock(cboPlanNames, "TreatmentPlanBlock")) Then
            Exit Sub
        End If
        Dim Found As Boolean
        Found = False

        ' The nested scan stops at the first filled cell. Under VB's late-bound comparison a cell
        ' holding Nothing compares equal to "", so a fresh empty row counts as no data.
        For r As Integer = 0 To gridNotes.RowCount - 1
            For c As Integer = 0 To gridNotes.ColumnCount - 1
                If gridNotes.Rows(r).Cells(c).Value <> "" Then
                    Found = True
                    Exit For
                End If
            Next
            If (Found = True) Then
                Exit For
            End If
        Next

        If (Found = False) Then
            MsgBox("There is no data to save", MsgBoxStyle.Exclamation, "Cannot Save")
            Exit Sub
        End If

        Dim PtID As Integer = GetCurrentPatientID()
        Dim NewPlanName As String

        NewPlanName = Trim(cboPlanNames.Text)

        ' Declining keeps the old rows and saves nothing. Accepting deletes all rows of the
        ' selected plan id before the inserts, so the saved plan is replaced rather than merged.
        If PlanNameExists(NewPlanName) Then
            If MsgBox("Do you really wish to replace the contents of this plan?", MsgBoxStyle.YesNo, "Replace Plan") = MsgBoxResult.No Then
                Exit Sub
            Else
                'delete the record with this title.
                Dim TreatBlk As Integer = CInt(CType(cboPlanNames.SelectedItem, Combo_Item).Item_Value)
                DeleteThisPlan(TreatBlk)
            End If
        End If
        Dim ToothNumb As String = ""
        Dim Sequence As String = ""
        Dim TT As String = ""
        Dim TP As String = ""
        Dim Cond As String = ""
        Dim Tx As String = ""

        Dim Notes As String = ""
        Dim SQL As String


        Dim r2 As Integer

        For r2 = 0 To gridNotes.RowCount - 1
            ' Prefixing "" turns a Nothing cell into an empty string, so every parameter gets a
            ' string value.
            ToothNumb = "" & Trim(gridNotes.Rows(r2).Cells(0).Value)
            Sequence = "" & Trim(gridNotes.Rows(r2).Cells(1).Value)
            TP = "" & Trim(gridNotes.Rows(r2).Cells(3).Value)
            Cond = "" & Trim(gridNotes.Rows(r2).Cells(4).Value)
            Tx = "" & Trim(gridNotes.Rows(r2).Cells(5).Value)
            Notes = "" & Trim(gridNotes.Rows(r2).Cells(6).Value)

            ' Keeps only the first 220 characters, e.g. a 300-character note is stored as
            ' characters 1 to 220.
            If Len(Notes) > 220 Then Notes = Notes.Substring(0, 220)

            SQL = "INSERT INTO Notes (Pman_table,Record,ToothNumb,Sequence, Date,Type_,TxProviders, " _
                  & "TxPt,Condition, Tx, Notes_) " _
                  & "VALUES(@a,@b,@e,@f,@d,@c,@g,'',@h,@i,@j)"

            ' A failure on one row closes the connection and reports it, but the loop goes on; the
            ' next row reopens the connection because its state is Closed.
            Try
                If (gConnection.State = ConnectionState.Closed) Then
                    gConnection.Open()
                End If
                Dim cmd As New SqlClient.SqlCommand(SQL, gConnection)
                cmd.CommandType = CommandType.Text
                ' The patient id goes into Pman_table, the plan name into Record, and TxPt is
                ' always written as an empty literal.
                Dim m1 As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@a", PtID)
                Dim m2 As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@b", NewPlanName)
                Dim m4 As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@c", 1) 'Inserting a dummy data.
                ' Date holds the picked plan's id, the block that the load and the replace look up.
                Dim m5 As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@d", If(cboPlanNames.SelectedItem Is Nothing, NewPlanName, CType(cboPlanNames.SelectedItem, Combo_Item).Item_Value))
                cmd.Parameters.AddWithValue("@e", ToothNumb)
                cmd.Parameters.AddWithValue("@f", Sequence)
                cmd.Parameters.AddWithValue("@g", TP)
                Dim m9 As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@h", Cond)
                cmd.Parameters.AddWithValue("@i", Tx)
                cmd.Parameters.AddWithValue("@j", Notes)

                Dim Result = cmd.ExecuteScalar
                cmd = Nothing
            Catch ex As Exception
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            End Try

        Next r2

        ' The success message appears even if some rows failed inside the loop.
        gConnection.Close()

        Dim qq As MsgBoxResult
        qq = (MsgBox("Successfully Saved", MsgBoxStyle.OkOnly))

        ' LoadPlanNames rebuilds the combo list, so the typed name is restored afterwards to keep
        ' it shown.
        LoadPlanNames()

        cboPlanNames.Text = NewPlanName
    End Sub

    ''' <summary>
    ''' Removes every Notes row whose Date equals the given plan id, closing the connection on
    ''' success and on error.
    ''' </summary>
    Private Sub DeleteThisPlan(ByVal TreatBlk As Integer)

        Dim SQL As String = ""
        Try
            SQL = "Delete from Notes where Date = @a1"
            Dim Com As New SqlClient.SqlCommand(SQL, gConnection)
            Dim Param As SqlClient.SqlParameter = Com.Parameters.AddWithValue("@a1", TreatBlk)
            If gConnection.State = ConnectionState.Closed Then Com.Connection.Open()
            Dim RowCount As Integer = Com.ExecuteNonQuery
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "DeleteThisPlan", ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Takes the plan name from the toolbar item's text before the first "|". For example,
    ''' "Crowns|x" gives "Crowns". If EditValue is not a Combo_Item, the cast throws and the name
    ''' falls back to cboPlanNames after the block check.
    ''' </summary>
    Private Sub PrintTreatmentPlan(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintTreatmentPlan.Click
        SelectedPlanName = ""
        Dim Sp() As String
        Try
            Sp = CType(barPlansToolBar.EditValue, Combo_Item).Item_Text.Split("|")
            SelectedPlanName = Sp(0)
        Catch
            SelectedPlanName = ""
        End Try

        If SelectedPlanName = "" Then
            If Not ((CheckTreatmentPlanBlock(cboPlanNames, "TreatmentPlanBlock"))) Then Exit Sub
            SelectedPlanName = cboPlanNames.Text
        End If


        ' Same emptiness scan as SavePlan. An empty grid stops printing with the save wording, and
        ' frmPrintForm is shown only after SelectedPlanName is set.
        Dim Found As Boolean
        Found = False
        For r As Integer = 0 To gridNotes.RowCount - 1
            For c As Integer = 0 To gridNotes.ColumnCount - 1
                If gridNotes.Rows(r).Cells(c).Value <> "" Then
                    Found = True
                    Exit For
                End If
            Next
            If (Found = True) Then
                Exit For
            End If
        Next

        If (Found = False) Then
            Dim Answer As MsgBoxResult = MsgBox("There is no data to save", MsgBoxStyle.Exclamation, "Cannot Save")
            Exit Sub
        End If

        My.Forms.frmPrintForm.Show()
    End Sub

    ''' <summary>
    ''' Switches between editing a new sheet and viewing a saved plan read-only.
    ''' </summary>
    Private Sub barPlansToolBar_EditValueChanged(sender As Object, e As EventArgs) Handles barPlansToolBar.EditValueChanged
        Dim PlanIndex As Integer
        Try
            PlanIndex = CInt(CType(barPlansToolBar.EditValue, Combo_Item).Item_Value)
            ' Setting EditValue to the string below raises this event again. That second pass
            ' fails the Combo_Item cast and lands in the empty Catch, then the check at the end
            ' keeps the name label and combo visible.
            If PlanIndex = -1 Then
                lblPlanNameLabel.Visible = True
                cboPlanNames.Visible = True
                btnSelectAll.Enabled = True
                btnSavePlan.Enabled = True
                cboPlanNames.Enabled = True
                btnNewPlan.Visible = False
                gridNotes.Rows.Clear()
                barPlansToolBar.EditValue = "New Treatment Sheet"
                gridNotes.Enabled = True
                gridNotes.Rows.Add()
                Exit Sub
            End If
            ' A saved plan is shown locked: grid, select-all and save are disabled, and the
            ' new-plan button becomes the way back to editing.
            gridNotes.ClearSelection()
            cboPlanComboBoxEdit.Visible = False
            cboPlanNames.Text = ""
            cboPlanNames.Enabled = False
            LoadTreatmentPlan(PlanIndex)
            gridNotes.Enabled = False
            btnSelectAll.Enabled = False
            btnSavePlan.Enabled = False
            btnNewPlan.Visible = True
        Catch
        End Try

        ' Visibility follows EditValue's text: only "New Treatment Sheet" shows the name entry
        ' controls.
        If Not barPlansToolBar.EditValue.ToString = "New Treatment Sheet" Then
            lblPlanNameLabel.Visible = False
            cboPlanNames.Visible = False
        Else
            lblPlanNameLabel.Visible = True
            cboPlanNames.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the grid and refills it from the plan's Notes rows, placing the values in column
    ''' positions 0 to 6 in the order they are added below.
    ''' </summary>
    Private Sub LoadTreatmentPlan(ByVal PlanIndex As Integer)
        Dim SQL As String = "SELECT Sequence,ToothNumb,DateCreated,TxProviders,TxPt,Condition,Tx,Notes_ from Notes " _
            & "where Date = " & CStr(PlanIndex) & " order by Notes_ ID desc"
        Dim dr As SqlClient.SqlDataReader

        Try
            gridNotes.Rows.Clear()
            Dim com As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQL, gConnection)
            com.CommandType = CommandType.Text
            If gConnection.State = ConnectionState.Closed Then com.Connection.Open()
            dr = com.ExecuteReader()
            While dr.Read
                Dim Seq As String
                Seq = "" & dr.Item("Sequence").ToString
                Dim T As String
                T = "" & dr.Item("ToothNumb").ToString

                Dim dateval As String
                dateval = "" & dr.Item("DateCreated").ToString

                ' Converting to Date, formatting as MM/dd/yyyy and converting back drops the time.
                ' For example, a value at 14:30 becomes that day at midnight, and its string form
                ' goes into the date cell.
                If Not dateval = "" Then
                    Dim CreateDate As Date
                    CreateDate = CType(dateval, Date)
                    CreateDate = CType(CreateDate.ToString("MM/dd/yyyy"), Date)
                    dateval = CreateDate
                End If

                Dim TP As String
                TP = "" & dr.Item("TxProviders").ToString
                Dim Co As String
                Co = "" & dr.Item("Condition").ToString
                Dim Tx As String
                Tx = "" & dr.Item("Tx").ToString
                Dim Notes As String
                Notes = "" & dr.Item("Notes_").ToString

                gridNotes.Rows.Add(Seq, T, dateval, TP, Co, Tx, Notes)
            End While
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' Runs whether or not the read failed, so the shared connection is not left open. The
        ' reader is closed only on the success path.
        gConnection.Close()
        cboPlanComboBoxEdit.Visible = False
    End Sub

    ''' <summary>
    ''' Same setup as the -1 branch of the toolbar handler. Setting EditValue here also raises that
    ''' handler, which then shows the name controls.
    ''' </summary>
    Private Sub New_Treatment_Plan_Sheet(sender As Object, e As EventArgs) Handles btnNewPlan.Click
        btnSelectAll.Enabled = True
        btnSavePlan.Enabled = True
        cboPlanNames.Enabled = True
        btnNewPlan.Visible = False
        gridNotes.Rows.Clear()
        barPlansToolBar.EditValue = "New Treatment Sheet"
        gridNotes.Enabled = True
        Dim NewRow As Integer = gridNotes.Rows.Add()
    End Sub

    ''' <summary>
    ''' Reloads the grid from the plan picked in cboPlanNames, so a saved plan can be edited and
    ''' saved again. The date cell is left blank because DateCreated is not selected.
    ''' </summary>
    Private Sub AddRowAutomatically()
        Dim PlanIndex As Integer
        Try
            ' A typed name or no selection is not a Combo_Item. The cast then fails and
            ' the grid resets to one blank row.
            PlanIndex = CInt(CType(cboPlanNames.SelectedItem, Combo_Item).Item_Value)
        Catch
            gridNotes.Rows.Clear()
            gridNotes.Rows.Add()
            Exit Sub
        End Try

        Dim dr As SqlClient.SqlDataReader
        Dim TP As String
        Dim Cond As String
        Dim Seq As String
        Dim T As String
        Dim Tx As String
        Dim SQL As String = "SELECT Sequence,ToothNumb,TxProviders,TxPt,Condition,Tx,Notes_ from Notes " _
            & "where Date = " & CStr(PlanIndex) & " order by Notes_ ID desc"
        Dim Notes As String
        Try
            gridNotes.Rows.Clear()
            Dim com As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQL, gConnection)
            com.CommandType = CommandType.Text
            If gConnection.State = ConnectionState.Closed Then com.Connection.Open()
            dr = com.ExecuteReader()
            ' Each Notes row becomes one grid row. A plan with no rows leaves the grid empty after
            ' the earlier Clear.
            While dr.Read
                Seq = "" & dr("Sequence").ToString
                T = "" & dr("ToothNumb").ToString
                TP = "" & dr("TxProviders").ToString
                Cond = "" & dr("Condition").ToString
                Tx = "" & dr("Tx").ToString
                Notes = "" & dr("Notes_").ToString
                Dim NewRow As Integer = gridNotes.Rows.Add(Seq, T, "", TP, Cond, Tx, Notes)
            End While
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Runs on each selection change. The grid is enabled afterwards because a plan loaded from the
    ''' toolbar leaves it disabled.
    ''' </summary>
    Private Sub cboPlanNames_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPlanNames.SelectedIndexChanged
        AddRowAutomatically()
        gridNotes.Enabled = True
    End Sub
End Class
