' Edits which locations and providers a selected user has, shown as two checked lists and loaded
' from SQL Server through the shared gConnection. Selecting a user clears both lists, rechecks the
' items the database returns for that user, then snapshots the checked texts into two form arrays.
' The Dirty functions compare the lists against those snapshots, so each snapshot must be taken
' after its fill. Entering the user combo with unsaved changes offers to save or discard. The
' database helpers open gConnection when it is not already open and close it on error;
' GetCurrentDBValues copies one user's row into the concurrency form's grid.
Imports System.Data.SqlClient

Partial Public Class frmUsers
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Snapshot of the checked location texts, taken in checked order right after a user is loaded;
  ''' Dirty_User_Locations compares against it.
  ''' </summary>
  Dim mstrucUTLA(1000) As String
  ''' <summary>
  ''' The same snapshot for lbxQualifers, used by Dirty_User_Providers.
  ''' </summary>
  Dim mstrucUPRIV(1000) As String
  ''' <summary>
  ''' One-shot flag: when True, the next Enter on cbxUsers clears it and skips the save prompt once.
  ''' </summary>
  Dim mblnratetxt As Boolean

  Friend WithEvents lbxLocs As System.Windows.Forms.CheckedListBox
  Friend WithEvents txtLogon As System.Windows.Forms.TextBox
  Friend WithEvents cbxUsers As System.Windows.Forms.ComboBox
  Friend WithEvents lbxQualifers As System.Windows.Forms.CheckedListBox

  Private Sub GetCurrentDBValues()
    Dim mdsGen As DataSet
    Dim mdaGen As SqlDataAdapter
    Dim lngKey As Long

    ' The selected item must be a Combo_Item, and its value becomes @key for the procedure.
    lngKey = CType(Me.cbxUsers.SelectedItem, Combo_Item).Item_Value
    mdsGen = New DataSet
    mdaGen = New SqlDataAdapter
    mdsGen.Dispose()

    mdaGen.MissingSchemaAction = MissingSchemaAction.AddWithKey
    mdaGen.SelectCommand = New SqlCommand("sp_User_Info", gConnection)

    Try
      If gConnection.State <> ConnectionState.Open Then
        gConnection.Open()
      End If
      mdaGen.SelectCommand.CommandType = CommandType.StoredProcedure
      mdaGen.SelectCommand.Parameters.AddWithValue("@key", lngKey)
    Catch exSQL As Exception
      CreateErrorEMailMessage(Me, exSQL.StackTrace, exSQL.Message, True, "")
      gConnection.Close()
      Return

    End Try
    Try

      ' With AddWithKey, Fill builds a "Users" table with the procedure's schema and primary key;
      ' only row 0 is read below.
      Dim rowsAffected As Integer = mdaGen.Fill(mdsGen, "Users")
      mdaGen.Dispose()

      ' now close the connection ready for use by the fill table handlers.
      gConnection.Close()
      With mdsGen.Tables("Users")
        If .Rows.Count > 0 Then
          ' get each column of the row returned from Executive table
          For i As Integer = 0 To mdsGen.Tables("Users").Columns.Count - 1
            ' Column i of the result goes into row i, cell 3 of frmConcurrency's grid, so that
            ' grid needs at least as many rows as the result has columns, in matching order.
            With My.Forms.frmConcurrency.dgvConcurrency
              Dim dt As Type = mdsGen.Tables("Users").Columns(i).DataType
              ' Non-DateTime values are stored as they come; DateTime values are reduced to their
              ' time part by TimeValue and then formatted with the default DateTime text.
              If dt.Name <> "DateTime" Then
                .Rows(i).Cells(3).Value = mdsGen.Tables("Users").Rows(0)(mdsGen.Tables("Users").Columns(i).ToString)
              Else
                Dim strTemp As String
                ' A null DateTime fails this string conversion and drops into the Catch, which
                ' leaves any cells already written in place.
                strTemp = mdsGen.Tables("Users").Rows(0)(mdsGen.Tables("Users").Columns(i).ToString)
                strTemp = String.Format("{0}", TimeValue(strTemp))
                .Rows(i).Cells(3).Value = strTemp

              End If
            End With

          Next
        End If
      End With
    Catch exSQL As Exception
      CreateErrorEMailMessage(Me, exSQL.StackTrace, exSQL.Message, True, "")
      gConnection.Close()
      Return
    End Try

    mdsGen.Dispose()


  End Sub

  ''' <summary>
  ''' Adds a user_Locations link for each checked location; unchecked locations are not removed
  ''' here, so this only ever adds links.
  ''' </summary>
  Private Sub UpdateLawyerLocs(ByVal lngKey As Object)
    ' for each location in the list,
    For Each item As Object In Me.lbxLocs.CheckedItems
      Dim lngLocation As Long = CType(item, Combo_Item).Item_Value
      mSetLocation(lngKey, lngLocation)
    Next
  End Sub

  Private Sub mSetLocation(ByVal lngKey As Object, ByVal lngLocation As Object)
    ' The existence check inside the statement makes the insert repeatable: calling it twice for
    ' the same key and location leaves one row.
    Dim strSQL As String = "If Not Exists (Select 1 From user_Locations where Key_value=@key and Location=@location) Insert Into user_Locations(Key_value, Location) Values(@key, @location)"
    Try
      If gConnection.State = ConnectionState.Closed Then
        gConnection.Open()
      End If
      Dim conn As New SqlCommand(strSQL, gConnection)
      '   add params 
      conn.Parameters.AddWithValue("@key", lngKey)
      conn.Parameters.AddWithValue("@location", lngLocation)


      ' On success the connection is left open, and a later fill or error path closes it.
      Dim iret As Object = conn.ExecuteScalar
      conn.Dispose()
    Catch exsql As Exception
      gConnection.Close()
      CreateErrorEMailMessage(Me, exsql.StackTrace, exsql.Message, True, "")
    End Try

  End Sub

  Private Sub SetLocations(ByVal lngKey As Object, ByVal strLoc As Object)
    ' Unlike mSetLocation, this inserts with no existence check; any database error goes to the
    ' Catch and the error mail.
    Dim strSQL As String = "Insert Into User_Locations(Key_value, Location) Values(@key, @Location)"
    Try
      If gConnection.State = ConnectionState.Closed Then
        gConnection.Open()
      End If
      Dim conn As New SqlCommand(strSQL, gConnection)
      '   add params
      conn.Parameters.AddWithValue("@key", lngKey)
      conn.Parameters.AddWithValue("@Location", strLoc)

      conn.ExecuteScalar()
      conn.Dispose()
    Catch exsql As Exception
      CreateErrorEMailMessage(Me, exsql.StackTrace, exsql.Message, True, "")
      gConnection.Close()
    End Try
  End Sub

  Private Sub ExecuteUserSql1(ByVal UserKey As Object)
    ' The argument's text becomes the whole command run by ExecuteNonQuery, and the affected row
    ' count is not used.
    Dim strSQL As String = "" & UserKey
    Try
      If gConnection.State = ConnectionState.Closed Then
        gConnection.Open()
      End If
      Dim conn As New SqlCommand(strSQL, gConnection)

      Dim iret As Integer = conn.ExecuteNonQuery()
      conn.Dispose()
    Catch exsql As Exception
      gConnection.Close()
      CreateErrorEMailMessage(Me, exsql.StackTrace, exsql.Message, True, "")
    End Try
  End Sub

  Private Sub ExecuteUserSql2(ByVal UserKey As Object)
    ' Same behaviour as ExecuteUserSql1.
    Dim strSQL As String = "" & UserKey
    Try
      If gConnection.State = ConnectionState.Closed Then
        gConnection.Open()
      End If
      Dim conn As New SqlCommand(strSQL, gConnection)

      Dim iret As Integer = conn.ExecuteNonQuery()
      conn.Dispose()
    Catch exsql As Exception
      gConnection.Close()
      CreateErrorEMailMessage(Me, exsql.StackTrace, exsql.Message, True, "")
    End Try
  End Sub

  Public Function Dirty_User_Locations() As Boolean
    Dim lngkeya(1000) As String
    Dim objVariant As Object
    Dim iCtr As Integer = 0
    Dim lngkey As String

    On Error GoTo Error_Handler

    ' Collects the current checked texts in list order into 1001 slots; more checked items than
    ' that raise an error, which the handler turns into False.
    For Each objVariant In lbxLocs.CheckedItems
      lngkey = objVariant.ToString
      lngkeya(iCtr) = lngkey
      iCtr += 1
    Next
    Dirty_User_Locations = False
    ' Compares all 1001 slots position by position, so both order and count matter. For example,
    ' snapshot {"A","B"} against checked {"A"} differs at index 1 and returns True, while
    ' identical lists run to the end and return False.
    For i = 0 To lngkeya.Length - 1
      If lngkeya(i) <> mstrucUTLA(i) Then
        Return True
      End If
    Next
    Exit Function
Error_Handler:

    Dirty_User_Locations = False
  End Function
  Public Function Dirty_User_Providers() As Boolean
    Dim lngkeya(1000) As String
    Dim objVariant As Object
    Dim iCtr As Integer = 0
    Dim lngkey As String

    On Error GoTo Error_Handler

    ' Provider counterpart of the location check, compared against mstrucUPRIV.
    For Each objVariant In lbxQualifers.CheckedItems
      lngkey = objVariant.ToString
      lngkeya(iCtr) = lngkey
      iCtr += 1
    Next
    Dirty_User_Providers = False
    For i = 0 To lngkeya.Length - 1
      If lngkeya(i) <> mstrucUPRIV(i) Then
        Return True
      End If
    Next
    Exit Function
Error_Handler:

    Dirty_User_Providers = False
  End Function
  Private Sub Exitbtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub

  Private Sub cbxUsers_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxUsers.Enter
    Dim res As Object
    ' The flag suppresses exactly one prompt and is then cleared, so later entries prompt again.
    If mblnratetxt = True Then
      mblnratetxt = False
      Exit Sub
    End If

    If Me.UserDirty = True Then
      res = MsgBox("Do you wish to save the information for this User?", MsgBoxStyle.YesNo, "")
      If res = MsgBoxResult.Yes Then
        cmdSave_Click(Me, e)
      Else
        ' Discarding clears the snapshots and selects the first item; if that changes the index,
        ' SelectedIndexChanged reloads the lists.
        Clear_app_variables()
        cbxUsers.SelectedIndex = 0
      End If
    End If
  End Sub
  Private Sub cbxUsers_cSelectedIndex(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxUsers.SelectedIndexChanged


    ' Snapshots are cleared and every box unchecked first, so "<New>" leaves both lists and both
    ' snapshots empty.
    Clear_app_variables()
    mReset_User_Apps()
    If cbxUsers.Text <> "<New>" Then
      Fill_useroloc_list()
      Fill_userprov_list()

      ' The snapshots follow both fills so that the Dirty checks start from the database state and
      ' report False until a box is changed.
      Save_User_Locs_Array()

      Save_User_PA_Array()


    End If
    txtLogon.Focus()
  End Sub

  Private Sub Fill_useroloc_list()
    Dim lngKey As Long = CType(Me.cbxUsers.SelectedItem, Combo_Item).Item_Value
    Dim lngLocs(1000) As Long
    Dim iCtr As Integer = 0
    Dim LocationKey As Long
    Dim dtr As SqlDataReader
    Dim strSQL As String = ""
    Dim cmd As SqlCommand
    Try
      ' Runs the command as a stored procedure with the user's key and reads the third column of
      ' each row as a location key; more than 1001 rows raise an error into the Catch.
      cmd = New SqlCommand(strSQL, gConnection)
      cmd.Parameters.AddWithValue("@key", lngKey)
      cmd.CommandType = CommandType.StoredProcedure
      If gConnection.State = ConnectionState.Closed Then
        cmd.Connection.Open()
      End If
      dtr = cmd.ExecuteReader()
      While dtr.Read()
        LocationKey = CLng(dtr.GetValue(2))
        lngLocs(iCtr) = LocationKey
        iCtr += 1
      End While
      dtr.Close()
    Catch exsql As Exception
      CreateErrorEMailMessage(Me, exsql.StackTrace, exsql.Message, True, "")
    End Try
    ' The connection is closed whether or not the read succeeded; after a failure, the boxes are
    ' set from the rows read so far.
    gConnection.Close()
    With lbxLocs
      For i As Integer = 0 To lbxLocs.Items.Count - 1
        LocationKey = CType(Me.lbxLocs.Items.Item(i), Combo_Item).Item_Value

        ' An item is checked exactly when its key appears in the keys read from the database.
        lbxLocs.SetItemChecked(i, UserLocs(LocationKey, lngLocs))
      Next
    End With
  End Sub
  Private Sub Fill_userprov_list()
    Dim lngKey As Long = CType(Me.cbxUsers.SelectedItem, Combo_Item).Item_Value
    Dim lngProvs(1000) As Long
    Dim iCtr As Integer = 0
    Dim LocationKey As Long
    Dim dtr As SqlDataReader
    Dim strSQL As String = ""
    Dim cmd As SqlCommand
    Try
      ' Same pattern as Fill_useroloc_list, but it fills lngProvs and sets lbxQualifers.
      cmd = New SqlCommand(strSQL, gConnection)
      cmd.Parameters.AddWithValue("@key", lngKey)
      cmd.CommandType = CommandType.StoredProcedure
      If gConnection.State = ConnectionState.Closed Then
        cmd.Connection.Open()
      End If
      dtr = cmd.ExecuteReader()
      While dtr.Read()
        LocationKey = CLng(dtr.GetValue(2))
        lngProvs(iCtr) = LocationKey
        iCtr += 1
      End While
      dtr.Close()
    Catch exsql As Exception
      CreateErrorEMailMessage(Me, exsql.StackTrace, exsql.Message, True, "")
    End Try
    gConnection.Close()
    With lbxQualifers
      For i As Integer = 0 To lbxQualifers.Items.Count - 1
        LocationKey = CType(Me.lbxQualifers.Items.Item(i), Combo_Item).Item_Value

        lbxQualifers.SetItemChecked(i, UserProvs(LocationKey, lngProvs))
      Next
    End With
  End Sub

  ''' <summary>
  ''' Late-bound linear search that returns True at the first element equal to lngKey and False
  ''' after a full pass. For example, key 7 in {3,7,…} returns True at index 1.
  ''' </summary>
  Public Function UserLocs(ByVal lngKey As Object, ByRef arrayuLocations As Object) As Boolean

    'pass in the long key value for the location and the array of locations.
    UserLocs = False

    For indx = 0 To arrayuLocations.Length - 1
      If lngKey = arrayuLocations(indx) Then
        UserLocs = True
        Exit Function
      End If
    Next

  End Function

  ''' <summary>
  ''' Provider counterpart of UserLocs, with the same first-match search.
  ''' </summary>
  Public Function UserProvs(ByVal lngKey As Object, ByRef arrayuProviders As Object) As Boolean

    'pass in the long key value for the location and the array of locations.
    UserProvs = False

    For indx = 0 To arrayuProviders.Length - 1
      If lngKey = arrayuProviders(indx) Then
        UserProvs = True
        Exit Function
      End If
    Next

  End Function
  Private Sub Save_User_Locs_Array()
    ' Populate arrays with values previously saved so they can be compared later
    ' for dirty checking.
    On Error Resume Next
    Dim i As Integer
    Dim strkey As Object

    i = 0
    ' Cleared first so that slots past the new checked count do not keep an earlier user's texts;
    ' On Error Resume Next skips any failing step silently.
    Array.Clear(mstrucUTLA, 0, 1000)
    For Each strkey In lbxLocs.CheckedItems
      mstrucUTLA(i) = strkey.ToString
      i += 1
    Next

  End Sub
  Private Sub Save_User_PA_Array()
    ' Populate arrays with values previously saved so they can be compared later
    ' for dirty checking.
    On Error Resume Next
    Dim i As Integer
    Dim strkey As Object

    i = 0
    Array.Clear(mstrucUPRIV, 0, 1000)
    For Each strkey In lbxQualifers.CheckedItems
      mstrucUPRIV(i) = strkey.ToString
      i += 1
    Next

  End Sub



  ''' <summary>
  ''' Forgets the location and provider snapshots and the one-shot prompt flag.
  ''' </summary>
  Private Sub Clear_app_variables()
    ' Fresh arrays leave every slot Nothing until the next snapshot is taken.
    mstrucUTLA = New String(1000) {}
    mstrucUPRIV = New String(1000) {}
    mblnratetxt = False
  End Sub

  ''' <summary>
  ''' Unchecks every box in both lists without touching the database; the lists stay empty until a
  ''' fill runs.
  ''' </summary>
  Private Sub mReset_User_Apps()
    For i As Integer = 0 To lbxLocs.Items.Count - 1
      lbxLocs.SetItemChecked(i, False)
    Next
    For i As Integer = 0 To lbxQualifers.Items.Count - 1
      lbxQualifers.SetItemChecked(i, False)
    Next
  End Sub

End Class
