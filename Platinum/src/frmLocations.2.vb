' Lets the user pick a stored location from a combo box, edit its name, address, phone numbers and
' charges, and save it as a new row or as changes to an existing one. Picking an item resets the
' fields and reloads them from mpsFetchLocation. Saving checks for a duplicate name through
' mpsCheckIfLocationIsExisting, writes the row, then rebuilds the combo and returns it to the
' placeholder item with ID 0. Every database call shares gConnection: it opens the connection only
' when it is closed and closes it afterwards. The _dirty flag links saving with the prompts for
' unsaved changes on focus and on close.
Imports System.Data.SqlClient

Partial Public Class frmLocations
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the "Locations" table from each LoadLocation; it is cleared before every fill, so
    ''' Rows(0) always belongs to the current selection.
    ''' </summary>
    Private dsLocations As New DataSet
    ''' <summary>
    ''' Chooses the postal code length at load: 7 characters when True, otherwise 5.
    ''' </summary>
    Private isUK As Boolean
    Private sdaLocations As New SqlDataAdapter
    ''' <summary>
    ''' Set True only when a save is refused for a duplicate name. The next combo Enter or form
    ''' close sees it, clears it, and skips the unsaved-changes prompt once.
    ''' </summary>
    Private _dirty As Boolean
    Friend WithEvents txtAddressCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtDefaultDuration As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxCode As System.Windows.Forms.TextBox
    Friend WithEvents txtSurchargePercent As System.Windows.Forms.TextBox
    Friend WithEvents mtbFaxNumber As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbTelephoneNumber As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkIsDefaultLocation As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAddressCounty As System.Windows.Forms.ComboBox
    Friend WithEvents txtAddressCity As System.Windows.Forms.TextBox
    Friend WithEvents txtLocationName As System.Windows.Forms.TextBox
    Friend WithEvents txtAddressLine2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddressLine1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents txtAddressPostalCode As System.Windows.Forms.TextBox

    ''' <summary>
    ''' When _dirty is False and LocationDirty reports edits, asks whether to save. The datasets are
    ''' disposed in both branches.
    ''' </summary>
    Private Sub frmLocations_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.FormClosing
        Dim selectedLocation As Long = DirectCast(cmbLocation.SelectedItem, Combo_Item).Item_Value

        If _dirty = True Then
            _dirty = False

            dsLocations.Dispose()
            sdaLocations.Dispose()

        Else

            If LocationDirty() Then
                Dim message_result = MsgBox(GetResourceString(104669), MsgBoxStyle.YesNo, GetResourceString(104696))

                If message_result = MsgBoxResult.Yes Then
                    ' Cancelling the close keeps the form open while btnUpdate_Click runs. The
                    ' CancelEventArgs is passed on as its EventArgs.
                    e.Cancel = True
                    btnUpdate_Click(Me, e)
                End If

            End If

            dsLocations.Dispose()
            sdaLocations.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' CheckActivation runs first and may disable Update before the list is built.
    ''' </summary>
    Private Sub frmLocations_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim idx As Long
        Dim locationName As String
        locationName = ""

        idx = 0
        Try
            CheckActivation(Me)

            locationName = GetResourceString(60093)
            ' The item with ID 0 sits at index 0 and means "new location". btnUpdate_Click inserts
            ' when this item is selected.
            Dim lsIndex As Integer = cmbLocation.Items.Add(New Combo_Item(idx, locationName))
            FillComboBox(cmbLocation, GetResourceString(54198), 0)

            If isUK Then
                txtAddressPostalCode.MaxLength = 7
            Else
                txtAddressPostalCode.MaxLength = 5
            End If

            ' Moving from no selection to index 0 raises SelectedIndexChanged, which runs
            ' ResetFields and LoadLocation for ID 0.
            cmbLocation.SelectedIndex = 0

            Call txtLocationName.Focus()

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

    Private Sub ResetFields()
        txtLocationName.Text = ""
        txtDefaultDuration.Text = ""
        txtSurchargePercent.Text = ""
        txtTaxCode.Text = ""
        mtbTelephoneNumber.Text = ""
        mtbFaxNumber.Text = ""
        txtAddressCountry.Text = ""
        txtAddressCity.Text = ""
        txtAddressPostalCode.Text = ""
        ' A blank form starts with the default-location box ticked. The county list is emptied,
        ' not just its text.
        chkIsDefaultLocation.Checked = True
        txtAddressLine1.Text = ""
        txtAddressLine2.Text = ""
        cmbAddressCounty.Items.Clear()

    End Sub

    ''' <summary>
    ''' Both cancel buttons close the form, so the save prompt in FormClosing still applies.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click, cmdCancelSub.Click
        Me.Close()
    End Sub

    Private Sub mtbTelephoneNumber_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtbTelephoneNumber.GotFocus
        mtbTelephoneNumber.SelectAll()
        ' Stores the text held before editing in the shared OldValue.
        OldValue = mtbTelephoneNumber.Text
    End Sub

    Private Sub mtbTelephoneNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtbTelephoneNumber.TextChanged


        ' Once every required mask position is filled, focus jumps to the next field. For the
        ' telephone that is the surcharge box; for the fax it is the tax code box.
        If mtbTelephoneNumber.MaskCompleted Then
            txtSurchargePercent.Focus()
        End If
    End Sub

    Private Sub mtbFaxNumber_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtbFaxNumber.GotFocus
        mtbFaxNumber.SelectAll()
        OldValue = mtbFaxNumber.Text
    End Sub

    Private Sub mtbFaxNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtbFaxNumber.TextChanged
        If mtbFaxNumber.MaskCompleted Then
            txtTaxCode.Focus()
        End If
    End Sub

    Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Dim selectedLocation As Long
        Dim idx As Long
        Dim locationName As String

        ' Numeric checks run before anything else, so a bad duration or surcharge stops the save
        ' before _dirty changes.
        If Not ValidateFields() Then
            Exit Sub
        End If

        selectedLocation = DirectCast(cmbLocation.SelectedItem, Combo_Item).Item_Value
        idx = 0
        locationName = ""

        Dim newInfo As String = Trim(txtLocationName.Text)
        ' Cleared here so that only a duplicate-name refusal below can leave it True.
        _dirty = False

        If Not Basic_Validation_Module.basic_Validate.sub_Text_Box(txtLocationName, GetResourceString(41529)) Then Return


        Try

            ' ID 0 comes from the placeholder item. Any other ID updates an existing row.
            If selectedLocation = 0 Then ' Insert new entry to database.

                '#Region "Insert Location"

                If CheckLocationExists(newInfo) Then
                    ' Stops the following Enter or close from asking again about the edits that
                    ' were just refused.
                    _dirty = True
                    ShowAlert(GetResourceString(107844), GetResourceString(105081)) ' the location already exists
                    Exit Sub

                Else
                    InsertLocationInfo()
                    cmbLocation.Items.Clear()
                    cmbLocation.Refresh()
                    locationName = GetResourceString(60093)
                    Dim lsIndex As Integer = cmbLocation.Items.Add(New Combo_Item(idx, locationName))
                    FillComboBox(cmbLocation, GetResourceString(54198), 0)

                End If

            Else

                '#Region "Update Location"
                If CheckLocationNameExisting() Then
                    _dirty = True
                    ShowAlert(GetResourceString(107844), GetResourceString(105081)) ' the location already exists
                    gConnection.Close()
                    Exit Sub

                Else
                    ' When UpdateLocationInfo returns False, the method exits before the list is
                    ' rebuilt and before the fade message.
                    If Not UpdateLocationInfo() Then Exit Sub
                End If
            End If

            dsLocations.Dispose()

            ' The list is rebuilt and returned to the placeholder. Because the list was cleared,
            ' setting index 0 raises SelectedIndexChanged, which blanks the fields for the next
            ' entry.
            cmbLocation.Items.Clear()
            locationName = GetResourceString(60093)
            cmbLocation.Items.Add(New Combo_Item(idx, locationName))
            FillComboBox(cmbLocation, GetResourceString(54198), 0)
            cmbLocation.SelectedIndex = 0

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        Me.Refresh()
        FadeMessageBox(GetResourceString(41343))

    End Sub

    ''' <summary>
    ''' Passes the current location's ID with the trimmed name, so the stored procedure can exclude
    ''' the row being edited. If ExecuteScalar returns Nothing, CBool gives False. If an exception
    ''' is caught, the result stays False.
    ''' </summary>
    Function CheckLocationNameExisting() As Boolean
        Dim selectedLocation As Long
        CheckLocationNameExisting = False

        Dim newInfo As String = Trim(txtLocationName.Text)
        selectedLocation = DirectCast(cmbLocation.SelectedItem, Combo_Item).Item_Value

        Try

            Dim sqlProc As String = "mpsCheckIfLocationIsExisting"
            Dim cmdLocation As SqlCommand = New SqlCommand(sqlProc, gConnection)
            cmdLocation.CommandType = CommandType.StoredProcedure

            cmdLocation.Parameters.AddWithValue("@LocationName", newInfo)
            cmdLocation.Parameters.AddWithValue("@LocationID", selectedLocation)


            ' A connection that is already open is reused, but it is closed afterwards in either
            ' case.
            If gConnection.State = ConnectionState.Closed Then cmdLocation.Connection.Open()

            CheckLocationNameExisting = CBool(cmdLocation.ExecuteScalar)

            cmdLocation = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Function

    ''' <summary>
    ''' When focus enters the combo with unsaved edits, Yes saves them and No discards them. If the
    ''' index is already 0, setting it again raises no SelectedIndexChanged, so ResetFields alone
    ''' leaves the form blank.
    ''' </summary>
    Private Sub cmbLocation_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.Enter

        If _dirty = True Then
            _dirty = False

        Else

            If LocationDirty() Then
                Dim message_result = MsgBox(GetResourceString(104669), MsgBoxStyle.YesNo, GetResourceString(104696))

                If message_result = MsgBoxResult.Yes Then
                    btnUpdate_Click(Me, e)

                Else

                    ResetFields()
                    cmbLocation.SelectedIndex = 0

                End If

            End If

        End If
    End Sub

    Private Sub cmbLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectedIndexChanged
        ' Resetting first ensures that a location with no row leaves every field empty.
        ResetFields()
        LoadLocation()
        txtLocationName.Focus()
    End Sub

    Private Sub LoadLocation()

        ' An item must be selected. DirectCast of Nothing followed by .Item_Value would throw.
        Dim locationId As Long = DirectCast(cmbLocation.SelectedItem, Combo_Item).Item_Value

        Dim county As String
        Dim telephone As String
        Dim fax As String
        Dim postalCode As String = ""
        county = ""

        dsLocations.Clear()
        dsLocations.Dispose()

        ' Adds key information to the schema, so Fill matches rows by primary key.
        sdaLocations.MissingSchemaAction = MissingSchemaAction.AddWithKey

        ' A new command on each call keeps @LocationID parameters from building up across loads.
        sdaLocations.SelectCommand = New SqlCommand("mpsFetchLocation", gConnection)

        Try

            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If

            sdaLocations.SelectCommand.CommandType = CommandType.StoredProcedure
            sdaLocations.SelectCommand.Parameters.AddWithValue("@LocationID", locationId)

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Return
        End Try

        ' Fill sits outside the Try, so an error here goes to the caller.
        Dim recLocations As Integer = sdaLocations.Fill(dsLocations, "Locations")
        sdaLocations.Dispose()
        gConnection.Close()

        Dim dtLocations As DataTable = dsLocations.Tables("Locations")

        ' With no rows, the fields keep the blank values from ResetFields.
        If dtLocations.Rows.Count > 0 Then


            '#Region "Populate Records"
            txtLocationName.Text = "" +
            dtLocations.Rows(0).Item("Name")
            txtAddressLine1.Text = "" +
            dtLocations.Rows(0).Item("Line1")
            txtAddressLine2.Text = "" +
            dtLocations.Rows(0).Item("Line2")
            txtAddressCity.Text = "" +
            dtLocations.Rows(0).Item("City")

            county = "" +
            dtLocations.Rows(0).Item("County")

            postalCode = "" +
            dtLocations.Rows(0).Item("PostalCode")

            telephone = "" +
            dtLocations.Rows(0).Item("Telephone")

            fax = "" +
            dtLocations.Rows(0).Item("Fax")

            mtbTelephoneNumber.Text = "" + telephone

            mtbFaxNumber.Text = "" + fax

            ' The & operator turns the numeric columns into text, for example 30 becomes "30".
            txtDefaultDuration.Text = "" &
            dtLocations.Rows(0).Item("DefaultDuration")

            txtSurchargePercent.Text = "" &
            dtLocations.Rows(0).Item("SurchargePercent")

            txtTaxCode.Text = "" +
            dtLocations.Rows(0).Item("TaxCode")

            txtAddressCountry.Text = "" +
            dtLocations.Rows(0).Item("Country")

            chkIsDefaultLocation.Checked = dtLocations.Rows(0).Item("IsDefault")

            txtAddressPostalCode.Text = postalCode
            If Not Trim(txtAddressPostalCode.Text) = "" Then

                ' The lookup clears and refills the county list and replaces the city with the one
                ' stored for the postal code. With a blank code, the stored city is cleared
                ' instead.
                LookupPostalCode(cmbAddressCounty, txtAddressCity, txtAddressPostalCode.Text)


            Else

                cmbAddressCounty.Items.Clear()
                txtAddressCity.Text = ""

            End If
            ' Set after the lookup, so the stored county shows even if the lookup did not list it.
            cmbAddressCounty.Text = county

        End If
        dtLocations = Nothing

    End Sub
    Private Function ValidateFields() As Boolean
        ' Only non-empty values are checked. The first failure returns False.
        If txtDefaultDuration.Text <> "" AndAlso Not Basic_Validation_Module.basic_Validate.check_if_Numerical_Zero(txtDefaultDuration, "Default Duration") Then Return False
        If txtSurchargePercent.Text <> "" AndAlso Not Basic_Validation_Module.basic_Validate.check_if_Numerical(txtSurchargePercent, "Surcharge Percent") Then Return False
        Return True
    End Function

    Private Function CheckLocationExists(ByVal locationName As String) As Boolean
        ' The same check as CheckLocationNameExisting, against every location (no ID is excluded).
        Dim cmdLocation As New SqlCommand("mpsCheckIfLocationIsExisting", gConnection)
        cmdLocation.CommandType = CommandType.StoredProcedure
        cmdLocation.Parameters.AddWithValue("@LocationName", locationName)
        ' An ID of 0 makes the check cover every stored location.
        cmdLocation.Parameters.AddWithValue("@LocationID", 0)
        Try
            If gConnection.State = ConnectionState.Closed Then cmdLocation.Connection.Open()
            CheckLocationExists = CBool(cmdLocation.ExecuteScalar)
        Catch ex As Exception
            ' On error the implicit return value stays False, so the caller goes on to insert.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Function

    ''' <summary>
    ''' Adds the location with the fields mpsFetchLocation reads back.
    ''' </summary>
    Private Sub InsertLocationInfo()
        ' Writes eight columns of trimmed text. Duration, surcharge, tax code, country and the
        ' default flag are not part of this insert.
        Dim sql As String = "INSERT INTO Locations (Name, Line1, Line2, City, County, PostalCode, Telephone, Fax) " & _
            "VALUES (@Name, @Line1, @Line2, @City, @County, @PostalCode, @Telephone, @Fax)"
        Dim cmd As New SqlCommand(sql, gConnection)
        With cmd.Parameters
            .AddWithValue("@Name", Trim(txtLocationName.Text))
            .AddWithValue("@Line1", Trim(txtAddressLine1.Text))
            .AddWithValue("@Line2", Trim(txtAddressLine2.Text))
            .AddWithValue("@City", Trim(txtAddressCity.Text))
            .AddWithValue("@County", Trim(cmbAddressCounty.Text))
            .AddWithValue("@PostalCode", Trim(txtAddressPostalCode.Text))
            .AddWithValue("@Telephone", Trim(mtbTelephoneNumber.Text))
            .AddWithValue("@Fax", Trim(mtbFaxNumber.Text))
        End With
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    Private Sub LookupPostalCode(ByVal cboCounty As ComboBox, ByVal txtCity As TextBox, ByVal postalCode As String)
        ' Fills the county list with the states of the code and shows the code's city.
        cboCounty.Items.Clear()
        Dim cmd As New SqlCommand("SELECT City, State FROM CityStateZip WHERE ZipCode = @ZipCode", gConnection)
        cmd.Parameters.AddWithValue("@ZipCode", postalCode)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader
            ' Each row adds its state to the list, and the city is overwritten each time. With two
            ' matching rows, the list holds two states and the city comes from the second row.
            While reader.Read
                txtCity.Text = "" & reader.GetValue(0)
                cboCounty.Items.Add("" & reader.GetValue(1))
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' The number of locations is licensed (gintLocations, read from the licence when frmMain
    ''' starts). With every licensed location in use, the form warns and its Update button is
    ''' switched off.
    ''' </summary>
    Private Sub CheckActivation(ByVal frm As Form)
        ' If the count query fails, count stays 0. With a limit of 5, five stored rows show the
        ' warning and disable Update, which also blocks edits to existing locations. Four rows
        ' leave Update enabled.
        Dim count As Integer
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            count = CInt(New SqlCommand("SELECT COUNT(*) FROM Locations", gConnection).ExecuteScalar())
        Catch ex As Exception
            CreateErrorEMailMessage(frm, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
        If count >= gintLocations Then
            MsgBox("All " & gintLocations & " licensed locations are in use.", MsgBoxStyle.Exclamation, frm.Text)
            btnUpdate.Enabled = False
        End If
    End Sub
End Class
