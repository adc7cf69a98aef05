' Fills list controls from stored procedures, saves and restores per-control layout rows in the
' form_details table, and builds connection and folder strings. Every database helper reaches SQL
' Server through the one connection returned by SqlConn. Each opens it only when needed, runs its
' command, and closes it both after success and inside its catch, so callers always get it back
' closed. Exceptions are not rethrown: they are passed to CreateErrorEMailMessage, and the caller
' is left with a partly filled control or a default return value. OldValue and CryptKey are
' module-level state that other helpers read.
Imports Platinum
Imports System.IO
Imports System.Xml

Namespace Global.A
Partial Module CommonModule
    ''' <summary>
    ''' Every access returns the same gConnection object, so all helpers open and close one shared
    ''' connection rather than each owning its own.
    ''' </summary>
    Public ReadOnly Property SqlConn As SqlClient.SqlConnection
        Get
            Return gConnection
        End Get
    End Property
    ''' <summary>
    ''' CryptKey must be set before GetConnectionInfo runs, because it decrypts each stored value.
    ''' OldValue holds what the Escape helpers put back, so it has to be stored before the user
    ''' edits the control.
    ''' </summary>
    Public CryptKey, OldValue As String

    ' გაწერილი ველების მნიშვნელობები Combo box-ში
    Public Sub FillComboBox( _
    ByRef cmbList As System.Windows.Forms.ComboBox, _
    ByVal tableName As String, Optional ByVal userId As Long = 0)
        Try
            Dim cmd As SqlClient.SqlCommand, itemId As Long, reader As SqlClient.SqlDataReader
            Dim sTemp, itemText, procName As String
            sTemp = "" : procName = ""
            ' Maps the caller's table name to a stored procedure. A name not listed leaves
            ' procName empty, and ExecuteReader then throws on the empty command text, so the
            ' combo stays unfilled and the error goes to the catch.
            Select Case tableName
                Case "BIPAY_TYPE" : procName = "BIPAY_TYPE_S"
                Case "ACC_RECS_TYPE" : procName = "ACC_RECS_TYPE_S"
                Case "SPECIFICATION" : procName = "SPECIFICATION_S"
                Case "SET_PROTOCOL" : procName = "SET_PROTOCOL_S"
                Case "ONT_CITIZENS" : procName = "ONT_CITIZENS_S"
                Case "UNIT_TYPE" : procName = "UNIT_TYPE_S"
                Case "ONT_SERVICE_STATUS" : procName = "ONT_SERVICE_STATUS_S"
                Case "document_types" : procName = "document_types_S"
                Case "prepare_measures" : procName = "prepare_measures_S"
                Case "Referring Provider" : procName = "Referring_Provider_S"
                Case "tblInsuranceCo" : procName = "tblInsuranceCo_S"
            End Select
            cmd = New SqlClient.SqlCommand(procName, SqlConn)
            cmd.CommandType = CommandType.StoredProcedure
            ' @user_id is sent only for a nonzero userId, so 0 calls the procedure with no user
            ' filter.
            If userId <> 0 Then cmd.Parameters.AddWithValue("@user_id", userId)

            If SqlConn.State = ConnectionState.Closed Then cmd.Connection.Open()
            reader = cmd.ExecuteReader
            With cmbList
                While reader.Read
                    ' Rows with a null id in column 0 are skipped, so they never show up as items.
                    If Not reader.IsDBNull(0) Then
                        ' SPECIFICATION items join three columns: with column 1 = "A", column 2 =
                        ' "B" and column 3 = "C" the text is "B , A/C". When column 3 is null it
                        ' is "B , A".
                        If tableName = "SPECIFICATION" Then
                            If Not reader.IsDBNull(3) Then
                                itemText = "" & reader.GetString(2) & " , " & reader.GetString(1) & "/" & reader.GetString(3)
                            Else
                                itemText = "" & reader.GetString(2) & " , " & reader.GetString(1)
                            End If
                        Else
                            ' Only UNIT_TYPE allows a null name and shows an empty item for it.
                            ' The other tables expect column 1 to hold a string.
                            If tableName = "UNIT_TYPE" Then
                                itemText = "" : If Not reader.IsDBNull(1) Then _
                                itemText = "" & reader.GetString(1)
                            Else
                                itemText = "" & reader.GetString(1)
                            End If
                        End If
                        ' GetValue returns an Object, which is converted to Long implicitly, so
                        ' the id column must hold an integer-compatible value.
                        itemId = reader.GetValue(0)
                        ' Items are appended to the ones already there, and the list is not
                        ' cleared, so filling the same combo twice duplicates its entries.
                        .Items.Add(New Combo_Item(itemId, itemText))
                    End If
                End While
            End With
            ' If an exception occurs partway, these cleanup steps are skipped and only the catch
            ' closes the connection.
            reader.Close()
            cmd = Nothing
            SqlConn.Close()
        Catch ex As Exception
            SqlConn.Close()
            CreateErrorEMailMessage("FillComboBox", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Public Sub FillCheckedListBox( _
    ByRef lstList As System.Windows.Forms.CheckedListBox, _
    ByVal tableName As String)
        Try
            Dim cmd As SqlClient.SqlCommand, itemId As Long, reader As SqlClient.SqlDataReader
            Dim sTemp, itemText, procName As String
            sTemp = "" : procName = ""
            ' Only these two tables are mapped, and no user filter is supported. Each row with a
            ' non-null id adds column 1 as its text.
            Select Case tableName
                Case "TENDER_TYPES" : procName = "TENDER_TYPES_S"
                Case "ART_PREPARATIONS" : procName = "ART_PREPARATIONS_S"
            End Select
            cmd = New SqlClient.SqlCommand(procName, SqlConn)
            cmd.CommandType = CommandType.StoredProcedure
            If SqlConn.State = ConnectionState.Closed Then cmd.Connection.Open()
            reader = cmd.ExecuteReader
            With lstList
                While reader.Read
                    If Not reader.IsDBNull(0) Then
                        itemText = "" & reader.GetString(1)
                        itemId = reader.GetValue(0)
                        .Items.Add(New Combo_Item(itemId, itemText))
                    End If
                End While
            End With
            reader.Close()
            cmd = Nothing
            SqlConn.Close()
        Catch ex As Exception
            SqlConn.Close()
            CreateErrorEMailMessage("FillCheckedListBox", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Public Sub FillToolStripComboBox( _
ByRef cmbList As System.Windows.Forms.ToolStripComboBox, _
ByVal tableName As String, Optional ByVal userId As Long = 0)
        Try
            Dim cmd As SqlClient.SqlCommand, itemId As Long, reader As SqlClient.SqlDataReader
            Dim sTemp, itemText, procName As String
            sTemp = "" : procName = ""
            ' Only two tables are mapped here. Unlike FillComboBox, rows with null text are
            ' skipped entirely rather than shown empty.
            Select Case tableName
                Case "BIPAY_TYPE" : procName = "BIPAY_TYPE_S"
                Case "ACC_RECS_TYPE" : procName = "ACC_RECS_TYPE_S"
            End Select
            cmd = New SqlClient.SqlCommand(procName, SqlConn)
            cmd.CommandType = CommandType.StoredProcedure
            If userId <> 0 Then cmd.Parameters.AddWithValue("@user_id", userId)

            If SqlConn.State = ConnectionState.Closed Then cmd.Connection.Open()
            reader = cmd.ExecuteReader
            With cmbList
                While reader.Read
                    If Not reader.IsDBNull(0) Then
                        If Not reader.IsDBNull(1) Then
                            itemText = "" & reader.GetString(1)
                            itemId = reader.GetValue(0)
                            .Items.Add(New Combo_Item(itemId, itemText))
                        End If
                    End If
                End While
            End With
            reader.Close()
            cmd = Nothing
            SqlConn.Close()
        Catch ex As Exception
            SqlConn.Close()
            CreateErrorEMailMessage("FillToolStripComboBox", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Stores one control's visibility, bounds and text under the pair (form name, control name).
    ''' The caption comes from controlText, not ctl.Text, so the caller chooses what is saved.
    ''' </summary>
    Public Sub SaveControlLayout( _
    ByRef frm As System.Windows.Forms.Form, _
    ByRef ctl As System.Windows.Forms.Control, _
    ByVal controlText As String)
        Dim adapter As New SqlClient.SqlDataAdapter, sql As String
        Try
            ' The control's row is updated; a control with no row yet has it stored by this first save.
            sql = "UPDATE form_details SET control_visible = @control_visible, control_text = @control_text, control_left = @control_left, control_top = @control_top, control_width = @control_width, control_height = @control_height" & _
                  " WHERE form_name = @form_name and control_name = @control_name"
            If SqlConn.State <> ConnectionState.Open Then SqlConn.Open()
            adapter.UpdateCommand = SqlConn.CreateCommand
            adapter.UpdateCommand.CommandText = sql
            With adapter.UpdateCommand.Parameters
                ' CInt of a Boolean gives -1 for True and 0 for False, so a visible control stores
                ' -1.
                .AddWithValue("@control_visible", CInt(ctl.Visible))
                .AddWithValue("@control_text", "" & controlText)
                .AddWithValue("@control_left", ctl.Left)
                .AddWithValue("@control_top", ctl.Top)
                .AddWithValue("@control_width", ctl.Width)
                .AddWithValue("@control_height", ctl.Height)
                .AddWithValue("@form_name", "" & frm.Name)
                .AddWithValue("@control_name", "" & ctl.Name)
            End With
            ' ExecuteNonQuery returns the number of rows changed, and 0 means this form/control
            ' pair has no row yet. The same command is reused with INSERT text, keeping its
            ' parameters and adding the tab index. Because the tab index is written only on
            ' insert, later saves never change it.
            If adapter.UpdateCommand.ExecuteNonQuery() = 0 Then
                adapter.UpdateCommand.CommandText = "INSERT INTO form_details (form_name, control_name, control_text, control_visible, control_left, control_top, control_width, control_height, control_tab_index)" & _
                    " VALUES (@form_name, @control_name, @control_text, @control_visible, @control_left, @control_top, @control_width, @control_height, @control_tab_index)"
                adapter.UpdateCommand.Parameters.AddWithValue("@control_tab_index", ctl.TabIndex)
                adapter.UpdateCommand.ExecuteNonQuery()
            End If
            ' The adapter only carries the command. No Fill or Update is ever run through it.
            adapter.Dispose()
            SqlConn.Close()
        Catch ex As Exception
            SqlConn.Close()
            CreateErrorEMailMessage("SaveControlLayout", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reads every form_details row for the form and applies the stored text, bounds and tab index
    ''' to controls whose names match. With a named ctl, only its direct children are searched;
    ''' otherwise only the form's top-level controls are. Controls nested deeper are not matched.
    ''' </summary>
    Public Sub LoadFormLayout( _
    ByRef frm As System.Windows.Forms.Form, _
    Optional ByRef ctl As System.Windows.Forms.Control = Nothing)
        Dim sql As String = "SELECT * FROM form_details WHERE form_name = @form_name"
        Dim cmd As SqlClient.SqlCommand, reader As SqlClient.SqlDataReader, ctrl As System.Windows.Forms.Control
        Dim controlName As String = ""
        Try
            cmd = New SqlClient.SqlCommand(sql, SqlConn)
            cmd.Parameters.AddWithValue("@form_name", "" & frm.Name)

            cmd.CommandType = CommandType.Text
            If SqlConn.State = ConnectionState.Closed Then cmd.Connection.Open()
            reader = cmd.ExecuteReader
            While reader.Read
                ' Columns are read by position (2 name, 3 text, 4 visible flag, 5 to 8 left, top,
                ' width, height, 9 tab index), so the table's column order must not change. Rows
                ' whose flag is false are skipped, so those controls keep their designer state
                ' rather than being hidden.
                If reader.GetValue(4) = True Then
                    controlName = reader.GetValue(2)
                    If ctl IsNot Nothing AndAlso ctl.Name <> "" Then
                        For Each ctrl In ctl.Controls
                            If ctrl.Name = controlName Then
                                ctrl.Visible = True
                                ctrl.Text = reader.GetValue(3)
                                ctrl.Left = reader.GetValue(5)
                                ctrl.Top = reader.GetValue(6)
                                ctrl.Width = reader.GetValue(7)
                                ctrl.Height = reader.GetValue(8)
                                ctrl.TabIndex = reader.GetValue(9)
                            End If
                        Next
                    Else
                        For Each ctrl In frm.Controls
                            If ctrl.Name = controlName Then
                                ctrl.Visible = True
                                ctrl.Text = reader.GetValue(3)
                                ctrl.Left = reader.GetValue(5)
                                ctrl.Top = reader.GetValue(6)
                                ctrl.Width = reader.GetValue(7)
                                ctrl.Height = reader.GetValue(8)
                                ctrl.TabIndex = reader.GetValue(9)
                            End If
                        Next
                    End If
                End If
            End While
            reader.Close()
            cmd.Dispose()
            SqlConn.Close()

        Catch ex As Exception
            SqlConn.Close()
            CreateErrorEMailMessage("LoadFormLayout", ex.StackTrace, ex.Message, True, "")

        End Try
        ' Closes again after the try/catch. Closing an already closed SqlConnection is allowed, so
        ' this repeat is harmless.
        SqlConn.Close()
    End Sub

    ''' <summary>
    ''' Changes only the visibility flag of an existing row. If SaveControlLayout has not yet stored
    ''' a row for this form and control, the update matches nothing and nothing is written.
    ''' </summary>
    Public Sub SetControlVisible( _
    ByVal visibleValue As Integer, _
    ByRef frm As System.Windows.Forms.Form, _
    ByRef ctl As System.Windows.Forms.Control)
        Dim sql As String = "", cmd As New SqlClient.SqlCommand
        Try
            sql = "UPDATE form_details SET control_visible = @control_visible WHERE form_name = @form_name and control_name = @control_name"
            If SqlConn.State <> ConnectionState.Open Then SqlConn.Open()
            With cmd
                .Connection = SqlConn
                .CommandText = sql
                ' visibleValue is stored as given, so pass the same values SaveControlLayout
                ' writes: -1 for visible and 0 for hidden.
                .Parameters.AddWithValue("@control_visible", visibleValue)
                .Parameters.AddWithValue("@form_name", "" & frm.Name)
                .Parameters.AddWithValue("@control_name", "" & ctl.Name)
                .ExecuteNonQuery()
                .Dispose()
            End With
            SqlConn.Close()
        Catch ex As Exception
            SqlConn.Close()
            CreateErrorEMailMessage("SetControlVisible", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ' ESC key for Windows Application
    Public Sub RestoreTextOnEscape(ByVal ctl As System.Windows.Forms.Control, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Only the Escape key acts. Any other key leaves the text unchanged.
        If e.KeyCode = Keys.Escape Then
            ctl.Text = OldValue
        End If
    End Sub

    Public Sub RestoreIndexOnEscape(ByVal cmb As System.Windows.Forms.ComboBox, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            ' OldValue must hold an index as text: "2" selects the third item. A non-numeric value
            ' fails in CInt.
            cmb.SelectedIndex = CInt(OldValue)
        End If
    End Sub

    ''' <summary>
    ''' Reads the connection XML file and returns "server;database;user" built from the decrypted
    ''' values. Any failure, such as a missing file or element, returns an empty string. nodeIndex
    ''' is never assigned, so it is 0 and the first element of each name is used.
    ''' </summary>
    Public Function GetConnectionInfo() As String
        Dim security As New Platinum.clsSecurity
        Dim serverName, databaseName, userName As String
        Dim nodeIndex As Integer
        Dim xmlDoc As XmlDataDocument = New XmlDataDocument
        Dim nodes As System.Xml.XmlNodeList
        Dim fs As FileStream
        serverName = "" : databaseName = "" : userName = ""
        Dim filePath As String = "C:\Program Files\DALNEZA\Platinum\Connection.xml" : Dim result As String = ""
        Try
            fs = New FileStream(filePath, FileMode.Open, FileAccess.Read)
            xmlDoc.Load(fs)
            ' The first child node's text is trimmed and then decrypted, so each element must
            ' contain its value as direct text.
            nodes = xmlDoc.GetElementsByTagName("Server") : serverName = Platinum.clsSecurity.DecryptString(nodes.Item(nodeIndex).ChildNodes.Item(0).InnerText.Trim, CryptKey)
            nodes = xmlDoc.GetElementsByTagName("Database") : databaseName = Platinum.clsSecurity.DecryptString(nodes.Item(nodeIndex).ChildNodes.Item(0).InnerText.Trim, CryptKey)
            nodes = xmlDoc.GetElementsByTagName("User") : userName = Platinum.clsSecurity.DecryptString(nodes.Item(nodeIndex).ChildNodes.Item(0).InnerText.Trim, CryptKey)
            ' With decrypted values "S", "D" and "U" the result is "S;D;U". A value that itself
            ' contains ";" would blur the field boundaries.
            result = serverName & ";" & databaseName & ";" & userName
            fs.Close()
        Catch ex As Exception
            CreateErrorEMailMessage("GetConnectionInfo", ex.StackTrace, ex.Message, True, "")
        End Try
        Return result
    End Function

    Public Function GetInvoiceDownloadUrl(ByVal invoiceId As Integer) As String
        Return "http://www.vendor.example/invoice_download.php"
    End Function

    Public Function GetFtpFolder(ByVal invoiceId As Integer) As String
        ' Year and Month are not zero-padded, so March gives ".../3/" and October ".../10/". The
        ' folder changes each month.
        Dim folder As String = Year(Today()) & "/" & Month(Today())
        Return "ftp://203.0.113.5/" & folder & "/"
    End Function

    ''' <summary>
    ''' Expects a path ending in one separator character, which is removed before the check. Dir
    ''' with the Directory attribute returns "" when nothing is found, and MkDir then creates the
    ''' folder. It returns False only when an exception occurs. An empty path makes Substring throw,
    ''' which also returns False.
    ''' </summary>
    Public Function CreateFolder(ByVal folderPath As String) As Boolean
        Dim existing As String
        Try
            folderPath = folderPath.Substring(0, Len(folderPath) - 1)
            existing = Dir(folderPath, FileAttribute.Directory)
            If existing = "" Then MkDir(folderPath)
        Catch ex As Exception
            CreateErrorEMailMessage("CreateFolder", ex.StackTrace, ex.Message, True, "")
            Return False
        End Try
        Return True
    End Function

End Module
End Namespace
