' Lets the user set a display colour and an order for each provider at a chosen location, then
' save both. Loading the form fills the location list and the picker's sixteen custom colours.
' Choosing a location runs LoadProviderColors, which fills the grid and paints each name cell with
' its stored ARGB colour. Clicking column 3 opens the picker, whose change handler repaints the
' current row, and the up and down buttons swap ordinals and re-sort. Update writes every row back
' by ID; all database work shares gConnection, opening it when closed and closing it afterwards.
#Region "Imports"
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
#End Region

Public Class frmProviderColors

#Region "Varaible"

#End Region

#Region "Events"

    Private Sub dgvProviders_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProviders.CellContentClick
        ' CurrentCellAddress.X is the column index; only column 3 opens the picker, with its close
        ' button brought in front of other controls.
        Dim c As Integer = dgvProviders.CurrentCellAddress.X
        If c = 3 Then
            cboColor.Visible = True
            cboColor.ShowPopup()
            btnCloseColor.Visible = True
            btnCloseColor.BringToFront()
        End If
    End Sub

    Private Sub frmProviderColors_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Passing 0 means the procedure is called without a clinic argument.
        LoadLocationCombo(cboLocation, "cboLocation", 0)
        Dim po As New clsProgramOptions
        po.GetProgramOptions()
        ' The sixteen saved ARGB integers fill custom slots 0 to 15, so earlier chosen colours are
        ' offered again.
        Me.cboColor.Properties.CustomColors(0) = Color.FromArgb(po.CustomColor0)
        Me.cboColor.Properties.CustomColors(1) = Color.FromArgb(po.CustomColor1)
        Me.cboColor.Properties.CustomColors(2) = Color.FromArgb(po.CustomColor2)
        Me.cboColor.Properties.CustomColors(3) = Color.FromArgb(po.CustomColor3)
        Me.cboColor.Properties.CustomColors(4) = Color.FromArgb(po.CustomColor4)
        Me.cboColor.Properties.CustomColors(5) = Color.FromArgb(po.CustomColor5)
        Me.cboColor.Properties.CustomColors(6) = Color.FromArgb(po.CustomColor6)
        Me.cboColor.Properties.CustomColors(7) = Color.FromArgb(po.CustomColor7)
        Me.cboColor.Properties.CustomColors(8) = Color.FromArgb(po.CustomColor8)
        Me.cboColor.Properties.CustomColors(9) = Color.FromArgb(po.CustomColor9)
        Me.cboColor.Properties.CustomColors(10) = Color.FromArgb(po.CustomColor10)
        Me.cboColor.Properties.CustomColors(11) = Color.FromArgb(po.CustomColor11)
        Me.cboColor.Properties.CustomColors(12) = Color.FromArgb(po.CustomColor12)
        Me.cboColor.Properties.CustomColors(13) = Color.FromArgb(po.CustomColor13)
        Me.cboColor.Properties.CustomColors(14) = Color.FromArgb(po.CustomColor14)
        Me.cboColor.Properties.CustomColors(15) = Color.FromArgb(po.CustomColor15)
        dgvProviders.Refresh()
        cboLocation.Focus()
    End Sub

    ''' <summary>
    ''' Fills the combo with the locations, as frmMain's location list is filled.
    ''' </summary>
    Private Sub LoadLocationCombo(ByVal cbo As ComboBox, ByVal controlName As String, ByVal clinicID As Long)
        Dim cmd As New SqlCommand("sp_GetCCLocations", gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        If clinicID <> 0 Then cmd.Parameters.AddWithValue("pClinicID", clinicID)
        Try
            ' The connection is opened only when closed, and is closed after the Try whether or
            ' not the read failed.
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            Dim r As SqlDataReader = cmd.ExecuteReader
            While r.Read
                ' Rows with a null first column are skipped; each item keeps column 0 as its value
                ' and column 1 as its text.
                If Not r.IsDBNull(0) Then cbo.Items.Add(New Combo_Item(CLng(r.GetValue(0)), "" & r.GetString(1)))
            End While
            r.Close()
        Catch ex As Exception
            ' Errors are reported under the given control name, not thrown, so the combo keeps
            ' whatever items were added before the failure.
            CreateErrorEMailMessage(controlName, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    Private Sub LoadProviderColors()
        Dim sqlproc As String = "selProviderColor"
        ' A location must be selected; its item value is the ID passed to selProviderColor.
        Dim LoctionID As Long = CLng(CType(cboLocation.SelectedItem, Combo_Item).Item_Value)
        Dim ccolor As Color
        Dim r As SqlDataReader
        Dim a As Integer
        Dim b As Integer
        Dim c As Integer
        Dim strScopeName As String = ""
        Dim intScopeID As Integer = 0
        Dim bcelltemplate As New DataGridViewTextBoxCell()
        Dim MyColumn As DataGridViewColumn = dgvProviders.Columns(1)

        dgvProviders.Rows.Clear()

        Dim cmd As New SqlCommand(sqlproc, gConnection)
        Dim l As SqlParameter = cmd.Parameters.AddWithValue("@LocationID", LoctionID)

        Try
            cmd.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            r = cmd.ExecuteReader
            Do While r.Read

                ' Reader columns are ID, ARGB colour, a third value and name; the third goes into
                ' grid column 2, which btnUpdate saves as Ordinal.
                a = CInt(r.GetValue(0))
                b = CInt(r.GetValue(1))
                intScopeID = CInt(r.GetValue(2))
                strScopeName = r.GetString(3)
                ' FromArgb reverses the ToArgb used when saving, so -65536 (0xFFFF0000) becomes
                ' opaque red.
                ccolor = Color.FromArgb(b)
                ' Each new row's provider cell is created from the template, so it takes the colour
                ' of its own row. A fresh template per row, as a cloned cell may share its
                ' template's style (Mono's grid does).
                bcelltemplate = New DataGridViewTextBoxCell()
                bcelltemplate.Style.BackColor = ccolor
                MyColumn.CellTemplate = bcelltemplate
                ' Grid columns come out as 0 ID, 1 name, 2 the third reader value.
                c = dgvProviders.Rows.Add(a, strScopeName, intScopeID)
            Loop
            r.Close()
        Catch ex As Exception
            ' A failed read leaves the rows added so far in the grid.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        cmd = Nothing
        gConnection.Close()
    End Sub

    Private Sub cboLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLocation.SelectedIndexChanged
        dgvProviders.Rows.Clear()
        LoadProviderColors()
        dgvProviders.ClearSelection()
        dgvProviders.Refresh()
        cboLocation.Focus()
    End Sub

    Private Sub cboColor_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColor.EditValueChanged
        ' The row is the current cell's row, the one whose column 3 click opened the picker.
        Dim r As Integer = dgvProviders.CurrentCellAddress.Y
        Dim cell As DataGridViewCell = New DataGridViewTextBoxCell()
        Dim col As DataGridViewColumn = dgvProviders.Columns(1)
        cell.Style.BackColor = cboColor.Color
        ' Resetting the column template only affects rows added later; existing rows are repainted
        ' below.
        col.CellTemplate = cell
        ' An ARGB of 0 (fully transparent black) is shown, and later saved, as white instead.
        If cboColor.Color.ToArgb = 0 Then
            dgvProviders.Rows(r).Cells(1).Style.BackColor = Color.White
        Else
            dgvProviders.Rows(r).Cells(1).Style.BackColor = cboColor.Color
        End If
        btnCloseColor.Visible = False
        dgvProviders.Refresh()
        btnUpdate.Focus()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Dim p As Integer = 0
        Dim c As Integer = 0
        Dim s As Integer = 0
        Dim o As Integer = 0
        Dim sqlupdate As String = ""
        Dim cmd As SqlClient.SqlCommand

        With dgvProviders
            For p = 0 To .RowCount - 1
                ' Each name cell's own style holds its colour, from the template when the row was
                ' added or from the picker; an unset colour saves as 0.
                c = dgvProviders.Rows(p).Cells(1).Style.BackColor.ToArgb
                ' Column 0 is the ID for the WHERE clause and column 2 the ordinal; both are
                ' implicitly converted to Integer.
                s = dgvProviders.Rows(p).Cells(0).Value()
                o = dgvProviders.Rows(p).Cells(2).Value()
                sqlupdate = "Update tOrganization Set Color = @Color, Ordinal = @Ordinal Where ID = @ID"
                Try
                    If gConnection.State = ConnectionState.Closed Then
                        gConnection.Open()
                    End If
                    cmd = New SqlClient.SqlCommand(sqlupdate, gConnection)
                    cmd.Parameters.AddWithValue("@Color", c)
                    cmd.Parameters.AddWithValue("@Ordinal", o)
                    cmd.Parameters.AddWithValue("@ID", s)
                    Dim i As Integer = cmd.ExecuteNonQuery()
                    cmd.Dispose()
                Catch ex As Exception
                    ' The first failure stops the loop and leaves the form open; rows already
                    ' updated stay updated, as no transaction wraps the loop.
                    CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                    Return
                End Try
            Next
        End With
        gConnection.Close()
        ' Only after every row is saved is the main form's scheduler data refreshed and this form
        ' closed.
        My.Forms.frmMain.RefreshSchedulerData()
        Me.Close()
    End Sub

    Private Sub btnCloseColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseColor.Click
        cboColor.ClosePopup()
        cboColor.Visible = False
        btnCloseColor.Visible = False
    End Sub


    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ' Any runtime error is skipped and execution continues at the next statement.
        On Error Resume Next
        Dim r As Integer = 0
        Dim c As Point = dgvProviders.CurrentCellAddress
        Dim i As Integer
        Dim w As Integer = 1

        r = c.Y
        w = 1

        If dgvProviders.Rows.Count < 2 Then
            Exit Sub
        End If

        With dgvProviders
            ' The current row takes r+1, the row below takes r, and later rows are renumbered to
            ' their index; rows above keep their values. With four rows and r=1, rows 1, 2, 3 get
            ' 2, 1, 3, so sorting moves row 2 above row 1.
            If r < .RowCount - 1 Then
                .Rows(r).Cells(2).Value = r + 1
                .Rows(r + 1).Cells(2).Value = r

                For i = r + 2 To .RowCount - 1
                    .Rows(i).Cells(2).Value = i
                Next

            End If

            ' Sorting by the ordinal column turns the new values into the visible order.
            .Sort(colOrdinal, System.ComponentModel.ListSortDirection.Ascending)

        End With

    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        On Error Resume Next
        Dim r As Integer = 0
        Dim c As Point = dgvProviders.CurrentCellAddress
        Dim i As Integer
        Dim w As Integer = 1

        r = c.Y
        w = 1

        If dgvProviders.Rows.Count < 2 Then
            Exit Sub
        End If

        With dgvProviders
            ' The current row takes r-1, the row above takes r, and rows r-2 down to 1 get their
            ' index; row 0 and rows below r keep theirs. With r=3, rows 3, 2, 1 get 2, 3, 1, so
            ' sorting moves row 3 above row 2.
            If r > 0 Then
                .Rows(r).Cells(2).Value = r - 1
                .Rows(r - 1).Cells(2).Value = r

                For i = r - 2 To 1 Step -1
                    .Rows(i).Cells(2).Value = i
                Next

            End If

            .Sort(colOrdinal, System.ComponentModel.ListSortDirection.Ascending)

        End With

    End Sub


#End Region

End Class
