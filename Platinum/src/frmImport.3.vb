' Imports the rows of a grid into the Patient table when Save is clicked, using a second grid that
' maps each of 22 fixed patient fields to a source column. After ckImport passes, the handler may
' call DeletePreviousRecords, then builds one parameterized INSERT whose column names come from
' gFunFieldName and whose values come from the mapping, then walks the source rows. Each row gets
' its own connection open, transaction and command. The Patient insert returns the new identity,
' which is used to insert a matching PatientMaster row before the transaction commits and the
' connection closes. On success the main form's patient lists are refilled and this form closes;
' on an exception the current row is rolled back, the error goes to CreateErrorEMailMessage and
' the form stays open.
Imports System.Data.SqlClient

Partial Public Class frmImport
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' sMsg starts as the required-field message, and it is what the user sees when ckImport
        ' rejects the mapping.
        Dim sMsg As String = gsMsgRequiredField : Dim lTrans As SqlTransaction = Nothing : Dim razon As String = "" : Dim sError As String = ""
        Dim sQuery As String = "Insert into Patient ("

        ' The wait form is shown before validation, so the rejection branch, the catch and the
        ' success path each close it. Refresh paints it at once because the import that follows
        ' runs on the UI thread.
        frmWait.Show() : frmWait.Refresh()
        ' Each holds the Patient column name that gFunFieldName returns for one fixed key; they
        ' are used only to build the column list of the insert.
        Dim sFldNombre1, sFldNombre2, sFldInicial, sFldSsid, sFldEmail, sFldTelefono, sFldSex, sFldBirth, sFldAddress1, sFldAddress2, sFldAddress3 As String
        Dim sFldCity, sFldOccupation, sFldInsurance, sFldNotes, sFldEmergencyName, sFldRefFrom, sFldRefTo, sFldState, sFldZip, sFldEmergencyPhone, sFldCountry As String
        ' Receives the identity of the Patient row just inserted; it becomes part of the
        ' PatientMaster identifier.
        Dim iPatientID As Integer
        Dim sQueryMaster As String

        ' When ckImport fails, nothing is deleted or written and the form stays open.
        If Not ckImport() Then
            frmWait.Close()
            MsgBox(sMsg, MsgBoxStyle.Exclamation, "Import")
        Else
            Me.Cursor = Cursors.WaitCursor
            ' The delete runs before the Try and before any per-row transaction is begun, so
            ' neither the catch nor its rollback undoes whatever it removed.
            If optInsert.Checked Then DeletePreviousRecords()
            Try
                sFldNombre1 = gFunFieldName("Nombre1")
                sFldNombre2 = gFunFieldName("Nombre2")
                sFldInicial = gFunFieldName("inicial")
                sFldSsid = gFunFieldName("ssid")
                sFldEmail = gFunFieldName("email")
                sFldTelefono = gFunFieldName("telefono")
                sFldSex = gFunFieldName("SSex")
                sFldBirth = gFunFieldName("sBirth")
                sFldAddress1 = gFunFieldName("sAddress1")
                sFldAddress2 = gFunFieldName("sAddress2")
                sFldAddress3 = gFunFieldName("sAddress3")
                sFldCity = gFunFieldName("sCity")
                sFldOccupation = gFunFieldName("sOccupation")
                sFldInsurance = gFunFieldName("sInsurance")
                sFldNotes = gFunFieldName("sNotes")
                sFldEmergencyName = gFunFieldName("sEmergencyName")
                sFldRefFrom = gFunFieldName("refFrom")
                sFldRefTo = gFunFieldName("refTo")
                sFldState = gFunFieldName("sState")
                sFldZip = gFunFieldName("sZip")
                sFldEmergencyPhone = gFunFieldName("sEmergencyPhone")
                sFldCountry = gFunFieldName("sCountry")
                ' The column list is written in the same order as the placeholders below and the
                ' two lists pair up by position, so a field added to one must go at the same place
                ' in the other.
                sQuery = sQuery & sFldNombre1 & ", "
                sQuery = sQuery & sFldNombre2 & ", "
                sQuery = sQuery & sFldInicial & ", "
                sQuery = sQuery & sFldSsid & ", "
                sQuery = sQuery & sFldEmail & ", "
                sQuery = sQuery & sFldTelefono & ", "
                sQuery = sQuery & sFldSex & ", "
                sQuery = sQuery & sFldBirth & ", "
                sQuery = sQuery & sFldAddress1 & ", "
                sQuery = sQuery & sFldAddress2 & ", "
                sQuery = sQuery & sFldAddress3 & ", "
                sQuery = sQuery & sFldCity & ", "
                sQuery = sQuery & sFldOccupation & ", "
                sQuery = sQuery & sFldInsurance & ", "
                sQuery = sQuery & sFldNotes & ", "
                sQuery = sQuery & sFldEmergencyName & ", "
                sQuery = sQuery & sFldRefFrom & ", "
                sQuery = sQuery & sFldRefTo & ", "
                sQuery = sQuery & sFldState & ", "
                sQuery = sQuery & sFldZip & ", "
                sQuery = sQuery & sFldEmergencyPhone & ", "
                sQuery = sQuery & sFldCountry & ") Values ("
                ' Each placeholder is the fixed name its parameter is added under below ("@Nombre1"
                ' ...), whichever column gFunFieldName writes it to.
                sQuery = sQuery & "@Nombre1, "
                sQuery = sQuery & "@Nombre2, "
                sQuery = sQuery & "@inicial, "
                sQuery = sQuery & "@ssid, "
                sQuery = sQuery & "@email, "
                sQuery = sQuery & "@telefono, "
                sQuery = sQuery & "@SSex, "
                sQuery = sQuery & "@sBirth, "
                sQuery = sQuery & "@sAddress1, "
                sQuery = sQuery & "@sAddress2, "
                sQuery = sQuery & "@sAddress3, "
                sQuery = sQuery & "@sCity, "
                sQuery = sQuery & "@sOccupation, "
                sQuery = sQuery & "@sInsurance, "
                sQuery = sQuery & "@sNotes, "
                sQuery = sQuery & "@sEmergencyName, "
                sQuery = sQuery & "@refFrom, "
                sQuery = sQuery & "@refTo, "
                sQuery = sQuery & "@sState, "
                sQuery = sQuery & "@sZip, "
                sQuery = sQuery & "@sEmergencyPhone, "
                ' The trailing SCOPE_IDENTITY select makes ExecuteScalar return the identity
                ' generated by this insert in this scope, not one produced by a trigger or another
                ' session.
                sQuery = sQuery & "@sCountry); Select SCOPE_IDENTITY()"

                ' Source row 0 is skipped and rows 1 through RowCount - 1 are imported. With a
                ' grid of zero or one row the body never runs, yet the success message still
                ' appears.
                For i As Integer = 1 To DataGridView1.RowCount - 1

                    ' The connection is opened at the start of every row because the previous
                    ' iteration closed it.
                    If gConnection.State = ConnectionState.Closed Then
                        gConnection.Open()
                    End If
                    ' One transaction per source row wraps both inserts, so a row lands in Patient
                    ' and PatientMaster together or not at all.
                    lTrans = gConnection.BeginTransaction
                    ' A new command per row starts with an empty parameter collection; reusing one
                    ' command would add every named parameter again on the next row.
                    Dim cmd As New SqlCommand(sQuery, gConnection)
                    cmd.CommandType = CommandType.Text
                    cmd.CommandText = sQuery

                    ' Cell 2 of dgvFieldMapping row n holds the source column chosen for field n. Rows 0 to
                    ' 21 follow the field order of the insert, so reordering either side shifts
                    ' values into the wrong columns. For the two name fields, only a numeric
                    ' column choice reads the source; any other choice stores NULL.
                    Dim oNombre1 As Object
                    oNombre1 = dgvFieldMapping.Rows(0).Cells(2).Value
                    If IsNumeric(oNombre1) Then
                        ' The mapping value doubles as the cell index into the source row, and
                        ' gFunTruncate is given a limit of 20.
                        oNombre1 = gFunTruncate(DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(0).Cells(2).Value).Value, 20)
                    Else
                        oNombre1 = DBNull.Value
                    End If
                    Dim oNombre2 As Object
                    oNombre2 = dgvFieldMapping.Rows(1).Cells(2).Value
                    If IsNumeric(oNombre2) Then
                        oNombre2 = gFunTruncate(DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(1).Cells(2).Value).Value, 20)
                    Else
                        oNombre2 = DBNull.Value
                    End If
                    Dim oInicial As Object
                    oInicial = dgvFieldMapping.Rows(2).Cells(2).Value
                    ' From here on the check is only that a choice exists, not that it is numeric.
                    ' The choice is passed to the formatter and also used as the cell index, and
                    ' the third argument is that field's limit, e.g. 1 for the initial and 100 for
                    ' the notes.
                    If oInicial <> Nothing Then
                        oInicial = FormatText(oInicial, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(2).Cells(2).Value).Value, 1)
                    Else
                        oInicial = DBNull.Value
                    End If
                    Dim oSsid As Object
                    oSsid = dgvFieldMapping.Rows(3).Cells(2).Value
                    If oSsid <> Nothing Then
                        oSsid = FormatText(oSsid, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(3).Cells(2).Value).Value, 50)
                    Else
                        oSsid = DBNull.Value
                    End If
                    Dim oEmail As Object
                    oEmail = dgvFieldMapping.Rows(4).Cells(2).Value
                    If oEmail <> Nothing Then
                        oEmail = FormatText(oEmail, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(4).Cells(2).Value).Value, 20)
                    Else
                        oEmail = DBNull.Value
                    End If
                    Dim oTelefono As Object
                    oTelefono = dgvFieldMapping.Rows(5).Cells(2).Value
                    If oTelefono <> Nothing Then
                        oTelefono = FormatText(oTelefono, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(5).Cells(2).Value).Value, 30)
                    Else
                        oTelefono = DBNull.Value
                    End If
                    Dim oSex As Object
                    oSex = dgvFieldMapping.Rows(6).Cells(2).Value
                    If oSex <> Nothing Then
                        oSex = FormatText(oSex, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(6).Cells(2).Value).Value, 2)
                    Else
                        oSex = DBNull.Value
                    End If
                    Dim oBirth As Object
                    oBirth = dgvFieldMapping.Rows(7).Cells(2).Value
                    If oBirth <> Nothing Then
                        oBirth = FormatText(oBirth, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(7).Cells(2).Value).Value, 10)
                    Else
                        oBirth = DBNull.Value
                    End If
                    Dim oAddress1 As Object
                    oAddress1 = dgvFieldMapping.Rows(8).Cells(2).Value
                    If oAddress1 <> Nothing Then
                        ' The address lines, occupation, insurance, zip and country go through
                        ' FormatValue, which takes no limit argument.
                        oAddress1 = FormatValue(oAddress1, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(8).Cells(2).Value).Value)
                    Else
                        oAddress1 = DBNull.Value
                    End If
                    Dim oAddress2 As Object
                    oAddress2 = dgvFieldMapping.Rows(9).Cells(2).Value
                    If oAddress2 <> Nothing Then
                        oAddress2 = FormatValue(oAddress2, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(9).Cells(2).Value).Value)
                    Else
                        oAddress2 = DBNull.Value
                    End If
                    Dim oAddress3 As Object
                    oAddress3 = dgvFieldMapping.Rows(10).Cells(2).Value
                    If oAddress3 <> Nothing Then
                        oAddress3 = FormatValue(oAddress3, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(10).Cells(2).Value).Value)
                    Else
                        oAddress3 = DBNull.Value
                    End If
                    Dim oCity As Object
                    oCity = dgvFieldMapping.Rows(11).Cells(2).Value
                    If oCity <> Nothing Then
                        oCity = FormatText(oCity, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(11).Cells(2).Value).Value, 10)
                    Else
                        oCity = DBNull.Value
                    End If
                    Dim oOccupation As Object
                    oOccupation = dgvFieldMapping.Rows(12).Cells(2).Value
                    If oOccupation <> Nothing Then
                        oOccupation = FormatValue(oOccupation, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(12).Cells(2).Value).Value)
                    Else
                        oOccupation = DBNull.Value
                    End If
                    Dim oInsurance As Object
                    oInsurance = dgvFieldMapping.Rows(13).Cells(2).Value
                    If oInsurance <> Nothing Then
                        oInsurance = FormatValue(oInsurance, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(13).Cells(2).Value).Value)
                    Else
                        oInsurance = DBNull.Value
                    End If
                    Dim oNotes As Object
                    oNotes = dgvFieldMapping.Rows(14).Cells(2).Value
                    If oNotes <> Nothing Then
                        oNotes = FormatText(oNotes, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(14).Cells(2).Value).Value, 100)
                    Else
                        oNotes = DBNull.Value
                    End If
                    Dim oEmergencyName As Object
                    oEmergencyName = dgvFieldMapping.Rows(15).Cells(2).Value
                    If oEmergencyName <> Nothing Then
                        oEmergencyName = FormatText(oEmergencyName, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(15).Cells(2).Value).Value, 50)
                    Else
                        oEmergencyName = DBNull.Value
                    End If
                    Dim oRefFrom As Object
                    oRefFrom = dgvFieldMapping.Rows(16).Cells(2).Value
                    If oRefFrom <> Nothing Then
                        ' refFrom is the only field passed through FormatName.
                        oRefFrom = FormatName(oRefFrom, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(16).Cells(2).Value).Value)
                    Else
                        oRefFrom = DBNull.Value
                    End If
                    Dim oRefTo As Object
                    oRefTo = dgvFieldMapping.Rows(17).Cells(2).Value
                    If oRefTo <> Nothing Then
                        oRefTo = FormatText(oRefTo, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(17).Cells(2).Value).Value, 6)
                    Else
                        oRefTo = DBNull.Value
                    End If
                    Dim oState As Object
                    oState = dgvFieldMapping.Rows(18).Cells(2).Value
                    If oState <> Nothing Then
                        oState = FormatText(oState, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(18).Cells(2).Value).Value, 50)
                    Else
                        oState = DBNull.Value
                    End If
                    Dim oZip As Object
                    oZip = dgvFieldMapping.Rows(19).Cells(2).Value
                    If oZip <> Nothing Then
                        oZip = FormatValue(oZip, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(19).Cells(2).Value).Value)
                    Else
                        oZip = DBNull.Value
                    End If
                    Dim oEmergencyPhone As Object
                    oEmergencyPhone = dgvFieldMapping.Rows(20).Cells(2).Value
                    If oEmergencyPhone <> Nothing Then
                        oEmergencyPhone = FormatText(oEmergencyPhone, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(20).Cells(2).Value).Value, 50)
                    Else
                        oEmergencyPhone = DBNull.Value
                    End If
                    Dim oCountry As Object
                    oCountry = dgvFieldMapping.Rows(21).Cells(2).Value
                    If oCountry <> Nothing Then
                        oCountry = FormatValue(oCountry, DataGridView1.Rows(i).Cells(dgvFieldMapping.Rows(21).Cells(2).Value).Value)
                    Else
                        oCountry = DBNull.Value
                    End If

                    ' Every placeholder in sQuery needs a parameter of exactly the same name here,
                    ' or SQL Server rejects the insert for an undeclared variable.
                    cmd.Parameters.AddWithValue("@Nombre1", oNombre1)
                    cmd.Parameters.AddWithValue("@Nombre2", oNombre2)
                    cmd.Parameters.AddWithValue("@inicial", oInicial)
                    cmd.Parameters.AddWithValue("@ssid", oSsid)
                    cmd.Parameters.AddWithValue("@email", oEmail)
                    cmd.Parameters.AddWithValue("@telefono", oTelefono)
                    cmd.Parameters.AddWithValue("@SSex", oSex)
                    cmd.Parameters.AddWithValue("@sBirth", oBirth)
                    cmd.Parameters.AddWithValue("@sAddress1", oAddress1)
                    cmd.Parameters.AddWithValue("@sAddress2", oAddress2)
                    cmd.Parameters.AddWithValue("@sAddress3", oAddress3)
                    cmd.Parameters.AddWithValue("@sCity", oCity)
                    cmd.Parameters.AddWithValue("@sOccupation", oOccupation)
                    cmd.Parameters.AddWithValue("@sInsurance", oInsurance)
                    cmd.Parameters.AddWithValue("@sNotes", oNotes)
                    cmd.Parameters.AddWithValue("@sEmergencyName", oEmergencyName)
                    cmd.Parameters.AddWithValue("@refFrom", oRefFrom)
                    cmd.Parameters.AddWithValue("@refTo", oRefTo)
                    cmd.Parameters.AddWithValue("@sState", oState)
                    cmd.Parameters.AddWithValue("@sZip", oZip)
                    cmd.Parameters.AddWithValue("@sEmergencyPhone", oEmergencyPhone)
                    cmd.Parameters.AddWithValue("@sCountry", oCountry)

                    ' SqlCommand refuses to run on a connection with a pending local transaction
                    ' unless it is enlisted in it, so Transaction is set before each execution.
                    cmd.Transaction = lTrans
                    ' The first column of the first result is the SCOPE_IDENTITY value, a decimal
                    ' that is converted to Integer on assignment, e.g. a new Patient id of 57.
                    iPatientID = cmd.ExecuteScalar
                    ' The same command is reused, so @Nombre1 and @Nombre2 still hold this row's
                    ' processed name values and PatientMaster gets what Patient got; the other
                    ' parameters stay attached but are not referenced. With a Patient id of 57 the
                    ' identifier becomes 'i57', and both flags start at 0.
                    sQueryMaster = " Insert Into PatientMaster ([First Name], [Last Name], [identifier], [Date], [Patient OK], [Remark Ok]) " & _
                    "values (@Nombre1, @Nombre2, 'i' + Cast(@IDPaciente as varchar(100)), GetDate(), 0, 0)"
                    cmd.CommandText = sQueryMaster
                    If gConnection.State = ConnectionState.Closed Then
                        gConnection.Open()
                    End If
                    ' @IDPaciente is added only after the Patient insert has run, so that
                    ' statement never sees it. Because each row builds a fresh command, it is
                    ' never added twice.
                    cmd.Parameters.AddWithValue("@IDPaciente", iPatientID)
                    cmd.Transaction = lTrans
                    Dim iPatientMasterID As Object = cmd.ExecuteScalar

                    lTrans.Commit()
                    ' Clearing the reference tells the catch there is nothing to roll back;
                    ' calling Rollback on a transaction that has already committed would throw.
                    lTrans = Nothing

                    cmd.Dispose()
                    ' Closing after each row pairs with the open check at the top of the loop.
                    gConnection.Close()

                Next

                ' The main form's patient list is refilled only after every row has committed, and
                ' then its first entry is selected.
                frmMain.FillPatientComboBox()
                frmMain.cboPatients.SelectedIndex = 0
                frmMain.FillComboBoxQuickClick()
            Catch ex As Exception
                ' Only a row's open transaction is rolled back; committed rows stay saved.
                If lTrans IsNot Nothing Then lTrans.Rollback()
                ' Exit Sub below skips the success message and Me.Close, so after an error this
                ' form stays open with its mapping as it was. The user sees only what
                ' CreateErrorEMailMessage shows.
                Me.Cursor = Cursors.Default
                frmWait.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Exit Sub
            End Try

            frmWait.Close()
            Me.Cursor = Cursors.Default
            ' The message is shown with gsUpdate as its title whenever the loop finishes, even if
            ' no rows were imported.
            MsgBox(gsDataImported, MsgBoxStyle.Exclamation, gsUpdate)

            ' The form closes only on the success path.
            Me.Close()
        End If
    End Sub
End Class
