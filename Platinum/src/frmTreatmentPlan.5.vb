' Handles a treatment-plan form's toolbar and grid actions: deleting dropdown entries through a
' shared delete dialog, adding grid rows, and saving the plan. Each delete handler sets the
' dialog's type, title and caption, then calls LoadDropdownDelete to fill the dialog's list from
' the matching table, then shows the dialog modally. Saving checks the title and grid, then
' inserts one row into tblTreatmentPlans per grid row through the shared gConnection. Both
' database paths open gConnection if it is closed and close it when finished.
Imports System.Data.SqlClient
Partial Public Class frmTreatmentPlan
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents cboTitle As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Plan item grid; SaveTreatmentPlan reads cells 0 to 6 of each row by position, so reordering
    ''' columns changes what is saved.
    ''' </summary>
    Friend WithEvents dgvPlanItems As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Its caption is converted with CInt in SaveTreatmentPlan, so it must hold a whole number
    ''' before saving.
    ''' </summary>
    Friend WithEvents barLblPatientId As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents deItemDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cboItemComment As System.Windows.Forms.ComboBox
    Friend WithEvents cboItemCommentBy As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The dialog is filled before ShowDialog so the list is already populated when it opens; the
    ''' other delete handlers follow the same order.
    ''' </summary>
    Private Sub DeleteGroup_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDeleteGroup.ItemClick
        My.Forms.frmDropdownDelete.txtType.Text = "Group"
        CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).Text = "Delete Group"
        My.Forms.frmDropdownDelete.lblCaption.Text = "Groups"
        LoadDropdownDelete("Group")
        Dim rst As DialogResult = CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the delete dialog's item list with the text column of the table chosen by strType;
    ''' list order follows the query's ORDER BY.
    ''' </summary>
    Public Sub LoadDropdownDelete(ByVal strType As String)

        Dim sType As String = ""
        My.Forms.frmDropdownDelete.cboItems.Items.Clear()

        ' An strType outside these six cases leaves sType empty, so ExecuteReader fails and the
        ' Catch reports the error.
        Select Case strType
            ' Only the Group query puts the name before the ID, which is why the reader below
            ' swaps column indexes for "Group".
            Case "Group" : sType = "Select Groups, recGroupsID from tblTreatmentPlanGroups ORDER BY Groups"
            Case "Assessment" : sType = "Select recAssessmentID, Assessment from tblTreatmentPlanAssessment ORDER BY Assessment"
            Case "Objectives" : sType = "Select recObjectivesID, Objectives from tblTreatmentPlanObjectives ORDER BY Objectives"
            Case "Interventions" : sType = "Select recInterventionsID, Intervention from tblTreatmentPlanInterventions ORDER BY Intervention"
            Case "Service Source" : sType = "Select recServiceSourceID, ServiceSource from tblTreatmentPlanServiceSource ORDER BY ServiceSource"
            Case "Title" : sType = "Select recTitleID, Title from tblTreatmentPlanTitles ORDER BY Title"

        End Select

        Me.cboTitle.Items.Clear()
        'build connection
        Dim cmd As New System.Data.SqlClient.SqlCommand(sType, gConnection)
        Try
            cmd.CommandType = CommandType.Text
            ' gConnection is shared, so it is opened only when closed and is closed again after
            ' loading.
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
            Dim iType As Long
            Dim sTypename As String = ""

            With My.Forms.frmDropdownDelete.cboItems
                While dr.Read()
                    ' Column 0 is the name for Group and the ID for every other type, so this null
                    ' check covers different columns depending on the type.
                    If Not dr.IsDBNull(0) Then
                        If strType = "Group" Then
                            iType = dr.GetValue(1)
                            sTypename = "" & dr.GetString(0)
                        Else
                            iType = dr.GetValue(0)
                            sTypename = "" & dr.GetString(1)
                        End If
                        .Items.Add(sTypename)
                    End If
                End While
            End With

            dr.Close()
        Catch ex As Exception
            ' A failure here leaves the dialog list with whatever rows were added before the
            ' error.
            CreateErrorEMailMessage(Me, "Load Drop Down List", ex.Message, True, "")
        End Try
        cmd = Nothing
        ' Runs whether or not loading failed, so the shared connection is closed after every call.
        gConnection.Close()

    End Sub

    Private Sub DeleteAssessment_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDeleteAssessment.ItemClick

        My.Forms.frmDropdownDelete.txtType.Text = "Assessment"
        CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).Text = "Delete Assessment"
        My.Forms.frmDropdownDelete.lblCaption.Text = "Assessment of Needs"
        LoadDropdownDelete("Assessment")
        Dim rst As DialogResult = CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).ShowDialog()
    End Sub

    Private Sub DeleteObjectives_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDeleteObjective.ItemClick

        My.Forms.frmDropdownDelete.txtType.Text = "Objectives"
        CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).Text = "Delete Objective"
        My.Forms.frmDropdownDelete.lblCaption.Text = "Objective"
        Call LoadDropdownDelete("Objectives")
        CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).ShowDialog()

    End Sub

    Private Sub DeleteInterventions_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDeleteIntervention.ItemClick

        My.Forms.frmDropdownDelete.txtType.Text = "Interventions"
        CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).Text = "Delete Intervention"
        My.Forms.frmDropdownDelete.lblCaption.Text = "Intervention Plan"
        Call LoadDropdownDelete("Interventions")
        Dim rst As DialogResult = CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).ShowDialog()
    End Sub

    Private Sub DeleteServiceSource_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDeleteServiceSource.ItemClick

        My.Forms.frmDropdownDelete.txtType.Text = "Service Source"
        CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).Text = "Delete Service Source"
        My.Forms.frmDropdownDelete.lblCaption.Text = "Service/Source"
        Call LoadDropdownDelete("Service Source")
        Dim rst As DialogResult = CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).ShowDialog()
    End Sub

    Private Sub DeleteTitle_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDeleteTitle.ItemClick
        My.Forms.frmDropdownDelete.txtType.Text = "Title"
        CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).Text = "Delete Title"
        My.Forms.frmDropdownDelete.lblCaption.Text = "Treatment Plan Title"
        LoadDropdownDelete("Title")
        CType(My.Forms.frmDropdownDelete, System.Windows.Forms.Form).ShowDialog()
    End Sub

    ''' <summary>
    ''' Hides the six item editor controls whenever the title box gets focus.
    ''' </summary>
    Private Sub TitleCombo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTitle.GotFocus
        Me.cboItemInterventionPlan.Visible = False
        Me.cboItemComment.Visible = False
        Me.cboItemCommentBy.Visible = False
        Me.deItemDate.Visible = False
        Me.cboItemGroup.Visible = False
        Me.cboItemAssessment.Visible = False
    End Sub

    Private Sub SelectOption6_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnServiceSen.ItemClick
        SelectOption(6)
    End Sub

    ''' <summary>
    ''' Adds a row only when row is the last index; with RowCount 5, row 4 adds a sixth row and rows
    ''' 0 to 3 add nothing.
    ''' </summary>
    Private Sub AddRowIfLast(ByVal row As Integer)

        If row + 1 = Me.dgvPlanItems.RowCount Then

            Dim iRow As Integer = Me.dgvPlanItems.Rows.Add
        End If

    End Sub

    Private Sub AddRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItemRow.Click
        Dim iRow As Integer = Me.dgvPlanItems.Rows.Add
    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveTreatmentPlan.Click

        SaveTreatmentPlan()

    End Sub

    ''' <summary>
    ''' Validates, then inserts every grid row as a separate command with its own Try, so one
    ''' failing row does not stop the rows after it.
    ''' </summary>
    Public Sub SaveTreatmentPlan()

        'Validation
        If Not basic_Validate.sub_Combo_Box(Me.cboTitle, "Treatment Plan") Then Exit Sub

        Dim bCheck As Boolean = False
        ' Scans until any cell is not empty text; the nested Exit For leaves only the inner loop,
        ' so bCheck is tested again to leave the outer one.
        For iX As Integer = 0 To Me.dgvPlanItems.RowCount - 1
            For iY As Integer = 0 To Me.dgvPlanItems.ColumnCount - 1
                If Me.dgvPlanItems.Rows(iX).Cells(iY).Value <> "" Then
                    bCheck = True
                    Exit For
                End If
            Next
            If bCheck Then Exit For
        Next
        If Not bCheck Then
            MsgBox("There is no details to save.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Save")
            Exit Sub
        End If


        ' Fetched once before the loop, so every row saved in this call shares one reference
        ' number.
        Dim iReferenceNo As Integer = GetReferenceNo()
        Dim sTitle As String = Trim(Me.cboTitle.Text)
        Dim dDate As Date = Today
        Dim sTreating As String = gUserName

        Dim sComment As String = ""
        Dim sCommentedBy As String = ""
        Dim sGroupName As String = ""
        Dim sAssessment As String = ""
        Dim sInterventionPlan As String = ""
        Dim sServiceSource As String = ""
        Dim sServiceSen As String = ""
        ' Converted outside any Try, so a non-numeric caption throws before anything is inserted.
        Dim iItemNumber As Integer = CInt(Me.barLblPatientId.Caption)

        'Now save
        For iX As Integer = 0 To Me.dgvPlanItems.RowCount - 1

            ' Prefixing "" makes a Nothing cell value become an empty string.
            sComment = "" & Trim(CType(Me.dgvPlanItems.Rows(iX).Cells(0).Value, String))
            sCommentedBy = "" & Trim(CType(Me.dgvPlanItems.Rows(iX).Cells(1).Value, String))
            sGroupName = Trim(CType(Me.dgvPlanItems.Rows(iX).Cells(2).Value, String))
            sAssessment = "" & Trim(CType(Me.dgvPlanItems.Rows(iX).Cells(3).Value, String))
            sInterventionPlan = "" & Trim(CType(Me.dgvPlanItems.Rows(iX).Cells(4).Value, String))
            sServiceSource = "" & Trim(CType(Me.dgvPlanItems.Rows(iX).Cells(5).Value, String))
            sServiceSen = "" & Trim(CType(Me.dgvPlanItems.Rows(iX).Cells(6).Value, String))
            ' Service text is capped at 220 characters; a 300-character entry keeps its first 220.
            If Len(sServiceSen) > 220 Then sServiceSen = sServiceSen.Substring(0, 220)

            ' recItemNo numbers rows from 1 in grid order, and recSessionNumber is always 1.
            Dim strQuery As String = "insert into tblTreatmentPlans (recPracticeID, recItemNo, recReferenceNo, recTitle, recDate, recTreatingMember, recComment, recCommentby, recItemDate, recGroup, recAssessment, recInterventionPlan, recServiceSource, recSessionNumber, recICDCode)"
            strQuery = strQuery & " Values (@PracticeID, @ItemNumber, @ReferenceNo, @Title, @Date, @TreatMember, @Comment, @CommentedBy, @ItemDate, @GroupName, @Assessment, @InterventionPlan, @ServiceSource, @SessionNo, @ICDCode)"
            Try

                ' Checked on every row because the Catch closes the connection, so the next row
                ' reopens it.
                If gConnection.State = ConnectionState.Closed Then
                    gConnection.Open()
                End If

                Dim command As New System.Data.SqlClient.SqlCommand(strQuery, gConnection)
                command.CommandType = CommandType.Text

                ' @PracticeID takes the whole number from the patient ID caption.
                Dim pPracticeID As SqlParameter = command.Parameters.AddWithValue("@PracticeID", iItemNumber)
                Dim pItemNumber As SqlParameter = command.Parameters.AddWithValue("@ItemNumber", iX + 1)
                Dim pReferenceNo As SqlParameter = command.Parameters.AddWithValue("@ReferenceNo", iReferenceNo)
                Dim pTitle As SqlParameter = command.Parameters.AddWithValue("@Title", sTitle)
                Dim pDate As SqlParameter = command.Parameters.AddWithValue("@Date", dDate)
                Dim pTreatMember As SqlParameter = command.Parameters.AddWithValue("@TreatMember", sTreating)
                command.Parameters.AddWithValue("@Comment", sComment)
                command.Parameters.AddWithValue("@CommentedBy", sCommentedBy)
                ' Cell 2 becomes @ItemDate: empty text stores NULL, otherwise the text is
                ' converted to a Date, and text that won't convert throws into the Catch for this
                ' row only.
                If sGroupName = "" Then
                    Dim pItemDate As SqlParameter = command.Parameters.AddWithValue("@ItemDate", DBNull.Value)
                Else
                    Dim dValue As Date = sGroupName
                    Dim pItemDate As SqlParameter = command.Parameters.AddWithValue("@ItemDate", dValue)
                End If
                ' From here cells 3, 4, 5 and 6 fill @GroupName, @Assessment, @InterventionPlan
                ' and @ServiceSource in that order.
                command.Parameters.AddWithValue("@GroupName", sAssessment)
                Dim pGroupName As SqlParameter = command.Parameters.AddWithValue("@Assessment", sInterventionPlan)
                Dim pAssessment As SqlParameter = command.Parameters.AddWithValue("@InterventionPlan", sServiceSource)
                Dim pInterventionPlan As SqlParameter = command.Parameters.AddWithValue("@ServiceSource", sServiceSen)
                Dim pSessionNo As SqlParameter = command.Parameters.AddWithValue("@SessionNo", 1)
                command.Parameters.AddWithValue("@ICDCode", DBNull.Value)

                Dim tempProgramID As Object = command.ExecuteScalar
                command = Nothing

            Catch ex As Exception
                ' Closes the shared connection before reporting so the next iteration starts from
                ' a known closed state.
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            End Try

        Next
        gConnection.Close()
        ' After all rows are attempted, the patient's plans are reloaded and the saved title is
        ' selected in cboPatientPlans.
        GetPatientTreatmentPlans()
        Me.cboPatientPlans.EditValue = Me.cboTitle.Text
        Dim Result As MsgBoxResult = MsgBox("Treatment Plan has been saved.", MsgBoxStyle.OkOnly)

    End Sub

End Class
