' Clears the selected location's providers and active resources, then reloads the location lists
' on this form and on the main window. The change-location click asks for two confirmations and
' then uses CheckLocations as a gate before anything is deleted. The delete helpers run in order:
' providers tied to active resources at the location, then the active resources, then the same
' provider set again, all keyed on cmbLocation's selected item. Every helper shares gConnection,
' opens it only when it is closed, closes it afterwards, and reports failures through
' CreateErrorEMailMessage instead of throwing.
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class frmProviders
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox

    ' The resource library the locations belong to, and whether the 18 resources are entered.
    Private gResourceLibrary As String = ""
    Private gEnter18Resources As Boolean

    Private Sub btnChangeLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeLocation.Click
        Dim sLocationID As Long
        Dim sSelection As String
        Dim PID As Long
        Dim ResName As String
        Dim cboTempPopulate As ComboBox
        Dim question As Microsoft.VisualBasic.MsgBoxResult

        ' The placeholder entry cannot be acted on, because locations are added elsewhere, so the
        ' handler stops before any query runs.
        If cmbLocation.Text = "<Add New Location>" Then
            question = MsgBox("You cannot add a location in this fashion.  Use the Resource Files menu on the Main Window to add locations.", MsgBoxStyle.Exclamation, "Cannot Add Location")
            Exit Sub

        Else

            question = MsgBox("Changing locations will remove all current providers.  Do you really want to change location?", MsgBoxStyle.YesNo, "Change Location")
            If question = MsgBoxResult.No Then
                Exit Sub
            End If

            sSelection = "DELETE providers for all resources in this location?"
            question = MsgBox(sSelection, MsgBoxStyle.YesNo, "Change Location")
            If question = MsgBoxResult.No Then
                Exit Sub
            End If

            ' CheckLocations is False when 18 or more active resources exist. It is also False
            ' when its query fails, since the function result then keeps its default. Either way
            ' nothing is deleted.
            If CheckLocations() = False Then
                MsgBox("We cannot delete a location that has 18 resources in it.  If you need to delete this location, delete the resources first in the Resource Files menu of the main window.", MsgBoxStyle.Exclamation, "Cannot Delete Locations")
                Exit Sub
            Else
                Me.Cursor = Cursors.WaitCursor

                ' Providers are removed while their resources still exist, because the provider
                ' delete finds them through the Resources subquery.
                DeleteProvider()

                ' Read before cmbLocation is cleared below, while the selected item still refers
                ' to the old location.
                sLocationID = CLng(CType(cmbLocation.SelectedItem, Combo_Item).Item_Value)

                DeleteResourceByLocation(gResourceLibrary, CInt(sLocationID))

                DeleteLocationProviders()

                ' The main window's list is cleared and reloaded so it drops stale entries. The
                ' Boolean selects the committee load only when the library is exactly
                ' "Committees".
                My.Forms.frmMain.cmbResourceLocations.Properties.Items.Clear()

                If gResourceLibrary = "Committees" Then
                    My.Forms.frmMain.LoadLocations(True)
                Else

                    My.Forms.frmMain.LoadLocations(False)
                End If

                My.Forms.frmMain.cmbResourceLocations.SelectedIndex = 0

                cmbLocation.Items.Clear()
                ' PID is never assigned, so this placeholder item carries the Long default of 0.
                ResName = "<Add New Location>"
                cmbLocation.Items.Add(New Combo_Item(PID, ResName))
                cboTempPopulate = cmbLocation
                LoadComboBox(cboTempPopulate, "", 0L)
                cmbLocation = cboTempPopulate
                cmbLocation.SelectedIndex = 0

                txtName.Focus()

                Me.Cursor = Cursors.Default

                ' Re-applies the button state, so change-location stays disabled while
                ' gEnter18Resources is True.
                enableEmployeeButtons(gEnter18Resources)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same statement as DeleteProvider. A failure is reported, not thrown, so the caller
    ''' continues with its later steps.
    ''' </summary>
    Private Sub DeleteLocationProviders()
        Try
            Dim cmd As SqlCommand
            Dim sLocationID As Long = CLng(CType(cmbLocation.SelectedItem, Combo_Item).Item_Value)

            Dim strDelete As String = "DELETE FROM Providers" _
                                    & " WHERE Resource_ID IN (SELECT Resource_ID FROM Resources" _
                                    & " WHERE Location_ID = " & "@LocationID" & " AND Disabled = 0)"
            cmd = New SqlCommand(strDelete, gConnection)
            cmd.Parameters.AddWithValue("@LocationID", sLocationID)
            ' An already-open shared connection is reused. It is closed afterwards on both success
            ' and error.
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            cmd.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes Providers rows whose Resource_ID belongs to a non-disabled resource at the selected
    ''' location, so disabled resources keep their providers.
    ''' </summary>
    Private Sub DeleteProvider()
        Try
            Dim cmd As SqlCommand
            Dim sLocationID As Long = CLng(CType(cmbLocation.SelectedItem, Combo_Item).Item_Value)

            Dim strDelete As String = "DELETE FROM Providers" _
                                    & " WHERE Resource_ID IN (SELECT Resource_ID FROM Resources" _
                                    & " WHERE Location_ID = " & "@LocationID" & " AND Disabled = 0)"
            cmd = New SqlCommand(strDelete, gConnection)
            cmd.Parameters.AddWithValue("@LocationID", sLocationID)
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            cmd.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Private Sub txtProviderName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProviderName.TextChanged

    End Sub

    ''' <summary>
    ''' True when the selected location holds fewer than 18 active resources.
    ''' </summary>
    Private Function CheckLocations() As Boolean
        ' Counts only active resources. For example, a count of 17 gives True and 18 gives False.
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM Resources WHERE Location_ID = @LocationID AND Disabled = 0", gConnection)
        cmd.Parameters.AddWithValue("@LocationID", CType(cmbLocation.SelectedItem, Combo_Item).Item_Value)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            CheckLocations = CInt(cmd.ExecuteScalar()) < 18
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Function

    ''' <summary>
    ''' Removes only rows with Disabled = 0, so disabled resources at the location remain. The
    ''' location arrives as an Integer converted from the caller's Long.
    ''' </summary>
    Private Sub DeleteResourceByLocation(ByVal resourceLibrary As String, ByVal locationID As Integer)
        Dim cmd As New SqlCommand("DELETE FROM Resources WHERE Location_ID = @LocationID AND Disabled = 0", gConnection)
        cmd.Parameters.AddWithValue("@LocationID", locationID)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(resourceLibrary, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' A True argument disables btnChangeLocation, and False enables it.
    ''' </summary>
    Private Sub enableEmployeeButtons(ByVal enter18Resources As Boolean)
        btnChangeLocation.Enabled = Not enter18Resources
    End Sub

End Class
