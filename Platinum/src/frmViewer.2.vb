' Shows records for the item picked in the patient combo box as a tree, beside an image viewer
' control. On load the form fills that combo, builds six tree columns and fills the output-type
' list. GetTreeParentNodesCategories then reads rows over the shared gConnection and hangs each
' row under a group node keyed by its eighth column. The six values each child row carries must
' follow the column order set in SetupTreeColumns. Closing the form disposes the viewer control,
' and errors during the tree load go to CreateErrorEMailMessage.
Imports System.Data.SqlClient
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Preview
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraScheduler
Imports System.Net.Mail

Partial Public Class frmViewer
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub frmViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ReleaseViewer()
    End Sub

    Private Sub frmViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillPatientComboBoxViewer()
        ' The columns must exist before GetTreeParentNodesCategories runs, since each child node
        ' it appends carries one value for each of these six columns.
        Me.SetupTreeColumns(treeImage)
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        cboOutputType.Properties.Items.Add("")
        ' Fourteen entries are added above, so index 0 is valid and the first entry starts
        ' selected.
        cboOutputType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Of the six columns only 0 and 3 are shown, holding a row's description and created date. The
    ''' hidden ones keep its id, file id, username and contact number, and group nodes fill column 0
    ''' alone.
    ''' </summary>
    Private Sub SetupTreeColumns(ByVal tree As DevExpress.XtraTreeList.TreeList)
        tree.BeginUpdate()
        tree.Columns.Add()
        tree.Columns(0).Caption = ""
        tree.Columns(0).VisibleIndex = 0
        tree.Columns.Add()
        tree.Columns(1).Caption = ""
        tree.Columns(1).VisibleIndex = 1
        tree.Columns(1).Visible = False
        tree.Columns.Add()
        tree.Columns(2).Caption = ""
        tree.Columns(2).VisibleIndex = 2
        tree.Columns(2).Visible = False
        tree.Columns.Add()
        tree.Columns(3).Caption = ""
        tree.Columns(3).VisibleIndex = 3
        tree.Columns.Add()
        tree.Columns(4).Caption = ""
        tree.Columns(4).VisibleIndex = 4
        tree.Columns(4).Visible = False
        tree.Columns.Add()
        tree.Columns(5).Caption = ""
        tree.Columns(5).VisibleIndex = 5
        tree.Columns(5).Visible = False
        tree.EndUpdate()
    End Sub

    Public Sub GetTreeParentNodesCategories()
        Dim GrandParentId As Integer = 0
        Dim Index As Integer = 0
        ' This sits outside the Try, so a missing selection or a non-numeric value throws here
        ' without reaching the error handler below.
        Dim t As Integer = CInt(CType(cboPatient.SelectedItem, Combo_Item).Item_Value)

        Me.treeImage.ClearNodes()
        ' Node appends are batched until EndUnboundLoad, so the tree is not redrawn once per
        ' row; the load is ended however the read ends.
        Me.treeImage.BeginUnboundLoad()
        Try
            Dim sql As String = "sp_get_tree_parent_nodes_categories"
            Dim cmd As New SqlCommand(sql, gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@category_type_id", t)

            ' The shared connection is opened only if closed, and it is closed again after the
            ' read, whether the read succeeds or fails.
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()

            Dim dr As SqlDataReader = cmd.ExecuteReader()
            Dim nodeParent As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
            Dim nodeGrandParent As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing

            Dim GrandParentDescription As String = ""
            Dim GrandParentCreatedDate As String = ""

            Dim PatientFileId As String = ""
            Dim GrandParentUsername As String = ""
            Dim GrandParentContactNo As String = ""
            Dim sqldate As DateTime


            Dim grandParentDescriptionFromSQL As String = ""
            Dim grandParentIdFromSQL As Integer
            Dim ccc As Integer = 0
            Dim index2 As Integer = 0

            While dr.Read
                With Me.treeImage

                    grandParentIdFromSQL = CInt(dr.GetValue(0))
                    ' Only columns 6 and 2 are checked for null; a null in any other column read
                    ' here throws and lands in the Catch.
                    If Not dr.IsDBNull(6) Then
                        GrandParentDescription = dr.GetString(6)
                    Else
                        GrandParentDescription = ""
                    End If
                    PatientFileId = dr.GetString(4)
                    sqldate = dr.GetDateTime(3)
                    GrandParentCreatedDate = sqldate.ToString("dd/MM/yyyy")
                    GrandParentUsername = dr.GetString(5)
                    If Not dr.IsDBNull(2) Then
                        GrandParentContactNo = dr.GetString(2)
                    Else
                        GrandParentContactNo = ""
                    End If
                    ' A new group node starts whenever column 7 differs from the previous row's,
                    ' so rows must arrive ordered by column 7. A value that repeats after a
                    ' different one makes a second group with the same name.
                    If Not dr.GetString(7) = grandParentDescriptionFromSQL Then

                        nodeGrandParent = treeImage.AppendNode(New Object() { _
                        dr.GetString(7)}, Nothing)


                        ' NodesList keeps each group node's position, counting every node appended
                        ' so far, groups and children alike. For example, group A with two
                        ' children followed by group B puts A at 0, the children at 1 and 2, and B
                        ' at 3, so NodesList holds 0 and 3.
                        ReDim Preserve NodesList(ccc)
                        NodesList(ccc) = index2
                        ccc = ccc + 1
                        index2 = index2 + 1

                    End If


                    ' Each row becomes a child of the current group, with its six values in the
                    ' order SetupTreeColumns set.
                    nodeParent = treeImage.AppendNode(New Object() { _
                    GrandParentDescription, grandParentIdFromSQL, _
                    PatientFileId, _
                    GrandParentCreatedDate, GrandParentUsername, GrandParentContactNo}, nodeGrandParent)



                End With
                grandParentDescriptionFromSQL = dr.GetString(7)
                ' Counts the child just appended, so index2 stays equal to the number of nodes in
                ' the tree.
                index2 = index2 + 1
            End While


            dr.Close()
            gConnection.Close()


        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        Finally
            ' Runs on both paths so the tree never stays in unbound-load mode.
            Me.treeImage.EndUnboundLoad()
        End Try

    End Sub


    Private Sub btnClose_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets go of the image the viewer holds before the form closes.
    ''' </summary>
    Private Sub ReleaseViewer()
        AxImageViewer1.Dispose()
    End Sub

    ''' <summary>
    ''' A broken shared connection is closed so the next query can open it again.
    ''' </summary>
    Private Sub CheckDatabaseConnection()
        If gConnection.State = ConnectionState.Broken Then gConnection.Close()
    End Sub

    Private Sub ShowStatusTextOnViewer(ByVal text As String)
        ' Callers pass status text, which is shown in the bar item that otherwise shows the time
        ' and date.
        lblTimeDate.Caption = text
    End Sub

End Class
