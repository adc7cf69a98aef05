' Views and saves insurance company records held in the Insurance_Maintenance table. Load fills
' the record selector with a blank "new company" entry followed by the saved companies, and each
' selection clears the fields and reloads them through DisplayRecord, which reads one record into
' the shared DataSet with the jmICBR stored procedure. Save runs two name checks, then calls
' SaveicData with bEmpSelect telling it whether the blank entry is selected. It then rebuilds two
' insurance lists on frmMain. Every database step opens the shared gConnection when needed and
' closes it afterwards, and each caught error goes to CreateErrorEMailMessage.
Imports System.Data.SqlClient

Partial Public Class frmInsuranceCompany
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the record shown; DisplayRecord clears it before each fill and reads its "IC" table.
    ''' </summary>
    Dim ds As New DataSet
    Dim da As New SqlDataAdapter

    Friend WithEvents txtInsComAdd4 As System.Windows.Forms.TextBox
    Friend WithEvents txtICID As System.Windows.Forms.TextBox
    Friend WithEvents txtInsComPIC1 As System.Windows.Forms.TextBox
    Friend WithEvents mtxtInsComMtel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtxtInsComFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtxtInsComStaffTel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtxtInsComTel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtxtInsComSalesTel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtInsComAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtInsComID As System.Windows.Forms.TextBox
    Friend WithEvents cbInsComPanel As System.Windows.Forms.CheckBox
    Friend WithEvents cboICList As System.Windows.Forms.ComboBox
    Friend WithEvents txtInsComName As System.Windows.Forms.TextBox
    Friend WithEvents txtInsComLicenseNo As System.Windows.Forms.TextBox
    Friend WithEvents txtInsComEmail As System.Windows.Forms.TextBox
    Friend WithEvents cboInsComInsType As System.Windows.Forms.ComboBox
    Friend WithEvents txtInsComAccNo As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Asks only when InsuranceDirty reports unsaved edits.
    ''' </summary>
    Private Sub frmInsuranceCompany_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If InsuranceDirty() = True Then
            If MsgBox("This record is under edit. Are you sure to close the form?", MsgBoxStyle.YesNo, "Confirm") = MsgBoxResult.Yes Then
                ' On Yes the close is cancelled and the save handler runs; on No the form closes
                ' without saving.
                e.Cancel = True
                btnInsComSave_Click(Me, e)
            End If
        End If
    End Sub

    Private Sub frmInsuranceCompany_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iID As Long = 0
        Dim tmpID As String = ""

        Try
            ClearScreen(Me, "pInsCom")
            EndTransactionMode(Me)

            LoadInsuranceToDropdown()
            ' Account numbers may hold 7 characters when gConnectionStringPG is set, and 5
            ' otherwise.
            If gConnectionStringPG = True Then
                txtInsComAccNo.MaxLength = 7
            Else
                txtInsComAccNo.MaxLength = 5
            End If

            ' The record selector and the save's company list: a blank new entry, then the companies.
            LoadCompanyList(cboInsComInsType)
            LoadCompanyList(cboExistingICName)
            ' Index 0 is the blank entry, so the form opens on a new company. Setting the
            ' selector's index raises SelectedIndexChanged, which clears the fields and loads the
            ' record for ID 0.
            cboExistingICName.SelectedIndex = 0
            cboInsComInsType.SelectedIndex = 0
            txtInsComName.Focus()

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' Offers to save pending edits as soon as the selector gets focus, before another record can
    ''' be picked.
    ''' </summary>
    Private Sub cboInsComInsType_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboInsComInsType.Enter

        If InsuranceDirty() = True Then
            If MsgBox("This record is under edit. Are you sure to close the form?", MsgBoxStyle.YesNo, "Confirm") = MsgBoxResult.Yes Then
                btnInsComSave_Click(Me, e)
            End If
        End If
    End Sub

    Private Sub cboInsComInsType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInsComInsType.SelectedIndexChanged

        ClearFields()
        DisplayRecord()
        txtInsComName.Focus()

    End Sub

    ' A blank entry (ID 0, a new company) and the insurance companies saved.
    Private Sub LoadCompanyList(ByVal cbo As ComboBox)
        ' Clearing first lets repeated calls rebuild the list without duplicate entries.
        cbo.Items.Clear()
        ' The blank item must stay at index 0 with value 0, because the save and the load both
        ' treat index 0 as a new company.
        cbo.Items.Add(New Combo_Item(0, ""))
        Dim cmd As New SqlCommand("SELECT InsID, IC FROM Insurance_Maintenance ORDER BY IC", gConnection)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader
            While reader.Read
                ' Each item carries InsID as its value and the company name as its text. The
                ' leading "" & turns a null name into an empty string.
                cbo.Items.Add(New Combo_Item(reader.GetValue(0), "" & reader.GetValue(1)))
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' Sits outside the Try, so the connection is closed even after a failed read.
        gConnection.Close()
    End Sub

    Private Sub ClearFields()

        txtInsComName.Text = ""
        txtInsComID.Text = ""
        txtInsComAdd2.Text = ""
        mtxtInsComTel.Text = ""
        mtxtInsComFax.Text = ""
        mtxtInsComSalesTel.Text = ""
        txtICID.Text = ""
        txtInsComAccNo.Text = ""
        ' A blank record starts with the panel box checked, not cleared.
        cbInsComPanel.Checked = True
        txtInsComEmail.Text = ""
        txtInsComLicenseNo.Text = ""
        mtxtInsComMtel.Text = ""
        txtInsComPIC1.Text = ""
        mtxtInsComStaffTel.Text = ""
        txtInsComAdd4.Text = ""
        cboICList.Items.Clear()

    End Sub

    Private Sub DisplayRecord()

        ' This is the InsID of the chosen entry, or 0 for the blank entry.
        Dim tmpid As Long = CType(cboInsComInsType.SelectedItem, Combo_Item).Item_Value

        ds.Clear()
        ds.Dispose()

        ' AddWithKey also brings the table's primary key into the filled schema.
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' A new command is built on every call, so parameters from an earlier record are not
        ' carried over.
        da.SelectCommand = New SqlClient.SqlCommand("jmICBR", gConnection)

        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If

            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.AddWithValue("@InsID", tmpid)

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        Try
            ' If the fill fails, the method leaves early and the fields stay as ClearFields left
            ' them.
            da.Fill(ds, "IC")
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        da.Dispose()
        gConnection.Close()

        With ds.Tables("IC")
            ' Only the first returned row is shown; with no rows the fields stay blank.
            If .Rows.Count > 0 Then

                txtInsComName.Text = "" + .Rows.Item(0).Item("IC")
                txtInsComEmail.Text = "" + .Rows.Item(0).Item("ICemail")
                txtInsComLicenseNo.Text = "" + .Rows.Item(0).Item("ICpanel_ID")
                cbInsComPanel.Checked = .Rows.Item(0).Item("ICpanel")
                txtInsComAccNo.Text = "" + .Rows.Item(0).Item("ICaccountno")

                If Trim(txtInsComAccNo.Text) <> "" Then
                    ' Fills the code list from every record that shares this account number. This
                    ' also writes txtICID, but the stored ICcode below overwrites it.
                    LoadOneInsuranceToCombo(cboICList, txtICID, txtInsComAccNo.Text)
                Else
                    cboICList.Items.Clear()
                    txtICID.Text = ""
                End If

                ' The Text is set after the list is filled, so the record's saved code shows in
                ' the box.
                cboICList.Text = "" + .Rows.Item(0).Item("ICIcCode")

                txtICID.Text = "" + .Rows.Item(0).Item("ICcode")
                txtInsComID.Text = "" + .Rows.Item(0).Item("ICacode")
                mtxtInsComSalesTel.Text = "" + .Rows.Item(0).Item("ICsalestel1")
                mtxtInsComTel.Text = "" + .Rows.Item(0).Item("ICtel1")
                mtxtInsComStaffTel.Text = "" + .Rows.Item(0).Item("ICstafftel1")
                txtInsComPIC1.Text = "" + .Rows.Item(0).Item("ICpic1")
                mtxtInsComFax.Text = "" + .Rows.Item(0).Item("ICfax1")
                mtxtInsComMtel.Text = "" + .Rows.Item(0).Item("ICmtel1")
                txtInsComAdd2.Text = "" + .Rows.Item(0).Item("ICadd1")
                txtInsComAdd4.Text = "" + .Rows.Item(0).Item("ICadd4")

            End If
        End With

    End Sub

    Private Sub btnInsComClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnClose.Click
        Me.Close()
    End Sub

    Private Sub btnInsComSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAccept.Click


        ' The value is 0 when the blank entry is selected, meaning a new company.
        Dim tmpID As Long = CType(cboInsComInsType.SelectedItem, Combo_Item).Item_Value
        Dim tmpCount As Long
        Dim nID As Long = 0
        Dim tAllIns As String
        Dim tPrefIns As String
        Dim strDesc As String = ""

        g_chkFlag = False

        ' The duplicate check skips the selected record's own InsID, so only other companies with
        ' this name stop the save here.
        If chkDuplicate(txtInsComName, "vendor") = False Then
            Exit Sub
        End If
        tmpCount = CheckICName()

        ' For an insert, any existing match refuses the save. For an update that keeps the name,
        ' one match (the record itself) is allowed. For a rename, any match refuses. For example,
        ' saving "Alpha" unchanged passes with a count of 1 and fails with a count of 2.
        If cboInsComInsType.SelectedIndex = 0 Then ' insert
            If tmpCount > 0 Then
                ShowErrorMessage("M00197", "Error")
                gConnection.Close()
                Exit Sub
            End If
        Else
            If Trim(txtInsComName.Text) = cboInsComInsType.Text Then  'update
                If tmpCount > 1 Then
                    ShowErrorMessage("M00197", "Error")
                    gConnection.Close()
                    Exit Sub
                End If
            Else
                If tmpCount > 0 Then
                    ShowErrorMessage("M00197", "Error")
                    gConnection.Close()
                    Exit Sub
                End If
            End If
        End If

        If cboInsComInsType.SelectedIndex = 0 Then
            ' A true flag tells SaveicData that the blank entry, a new company, is selected.
            bEmpSelect = True
            SaveicData()
        Else
            bEmpSelect = False
            SaveicData()
        End If


        ' The texts are kept before the lists are cleared and put back after the refill, so
        ' frmMain keeps its choices when the names still exist.
        tAllIns = "" & frmMain.cboAllInsurance.Text
        tPrefIns = "" & frmMain.cboPreferInsurance.Text

        frmMain.cboAllInsurance.Items.Clear()
        frmMain.cboPreferInsurance.Items.Clear()


        strDesc = ""
        nID = 0
        ' As in LoadCompanyList, a blank entry with ID 0 goes first.
        frmMain.cboAllInsurance.Items.Add(New Combo_Item(nID, strDesc))

        FillComboBox(frmMain.cboAllInsurance, "tblInsuranceCo", 0)

        frmMain.cboAllInsurance.Text = tAllIns


        strDesc = ""
        nID = 0

        frmMain.cboPreferInsurance.Items.Add(New Combo_Item(nID, strDesc))
        FillComboBox(frmMain.cboPreferInsurance, "tblInsuranceCo", 0)

        frmMain.cboPreferInsurance.Text = tPrefIns


    End Sub


    Private Sub ClearScreen(ByVal frm As Form, ByVal panelName As String)
        ' Only the form's direct child controls are visited; every TextBoxBase among them,
        ' including masked boxes, is emptied.
        For Each ctl As Control In frm.Controls
            If TypeOf ctl Is TextBoxBase Then ctl.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Leaves edit mode: the record selector can be used again.
    ''' </summary>
    Private Sub EndTransactionMode(ByVal frm As Form)
        ' Re-enabling the selector lets the user choose another record.
        cboInsComInsType.Enabled = True
    End Sub

    ''' <summary>
    ''' Lists the company codes held under the account number and shows the company code.
    ''' </summary>
    Private Sub LoadOneInsuranceToCombo(ByVal cbo As ComboBox, ByVal txtCodeBox As TextBox, ByVal accountNo As String)
        ' Each row adds its ICIcCode to the list. The code box ends with the last row's ICcode,
        ' and stays unchanged when no row matches.
        cbo.Items.Clear()
        Dim cmd As New SqlCommand("SELECT ICIcCode, ICcode FROM Insurance_Maintenance WHERE ICaccountno = @ICaccountno", gConnection)
        cmd.Parameters.AddWithValue("@ICaccountno", accountNo)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader
            While reader.Read
                cbo.Items.Add("" & reader.GetValue(0))
                txtCodeBox.Text = "" & reader.GetValue(1)
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' False, after a warning, when another company already has the name.
    ''' </summary>
    Private Function chkDuplicate(ByVal txt As TextBox, ByVal kind As String) As Boolean
        ' Rows with the selected InsID are excluded, so a record is never counted as its own
        ' duplicate. A new company (ID 0) is compared with every saved company.
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM Insurance_Maintenance WHERE IC = @IC AND InsID <> @InsID", gConnection)
        cmd.Parameters.AddWithValue("@IC", Trim(txt.Text))
        cmd.Parameters.AddWithValue("@InsID", CType(cboInsComInsType.SelectedItem, Combo_Item).Item_Value)
        Dim count As Integer
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            ' If the query fails, count stays 0 and the function returns True after the error is
            ' reported.
            count = CInt(cmd.ExecuteScalar())
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
        If count > 0 Then
            MsgBox("This " & kind & " already exists.", MsgBoxStyle.Exclamation, "Insurance Company")
            Return False
        End If
        Return True
    End Function
End Class
