' Helpers that turn the edits in the first row of a DataSet table into SQL UPDATE text and audit
' text, call stored procedures over one shared SqlConnection, and manage forms that are already
' open. The two builders and CreateUpdateAudit all compare each column's Original and Current row
' versions, so they expect a row whose changes have not yet been accepted. The stored-procedure
' helpers open the shared connection if needed and close it after each call, so callers cannot
' rely on it staying open. Each routine catches its own exceptions, hands them to
' CreateErrorEMailMessage with a tag, and returns whatever it had built.
Imports Platinum
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraScheduler
Imports System.Drawing.Printing
Imports System.Math
Imports System.Reflection
Imports OSSMTP_Plus
Imports DevExpress.XtraBars
Imports Microsoft.VisualBasic.FileIO

Namespace Global.A
Partial Module c1a5f6184e573d28d1024ab8c9e47e98c
    ''' <summary>
    ''' Every stored-procedure call in this module goes through this one connection object,
    ''' gConnection.
    ''' </summary>
    Public ReadOnly Property SharedConnection As SqlConnection
        Get
            Return gConnection
        End Get
    End Property
    Public AuditIDNumber As Long
    ''' <summary>
    ''' Builds an optimistic-concurrency UPDATE. It sets each changed column to its current value
    ''' and adds a WHERE condition that the column still holds its original value. The tableName
    ''' table must have a row 0 with an Original version, otherwise the lookup throws and the catch
    ''' returns the text built so far.
    ''' </summary>
    Public Function BuildConcurrentUpdateSql(ByRef dsSource As DataSet, ByVal tableName As String, ByVal keyColumn As String, ByVal keyValue As Long) As String
        Dim strSql As String = ""
        Dim row As DataRow
        Dim originalValue As String, currentValue As String, whereClause As String

        Try
            whereClause = ""

            row = dsSource.Tables(tableName).Rows(0)
            originalValue = ""
            currentValue = ""
            With dsSource.Tables(tableName)
                For i As Integer = 0 To .Columns.Count - 1
                    ' Concatenating with "" turns DBNull into "", so null and empty string count
                    ' as the same value and a change between them is not detected.
                    originalValue = "" & row(.Columns(i), DataRowVersion.Original)
                    currentValue = "" & row(.Columns(i), DataRowVersion.Current)
                    ' Example: Name changes from O'Brien to Smith and keyValue is 5. This gives
                    ' "UPDATE t SET Name = 'Smith' WHERE id = 5 AND Name = 'O''Brien'".
                    If originalValue <> currentValue Then
                        If strSql <> "" Then
                            strSql += ", "
                        End If
                        If whereClause <> "" Then
                            whereClause += " AND "
                        End If

                        strSql += .Columns(i).ToString & " = "
                        ' The old value was null or empty, so the WHERE clause matches IS NULL,
                        ' and for string columns it also matches an empty string.
                        If originalValue = "" Then
                            strSql += "'" & row(.Columns(i), DataRowVersion.Current).ToString.Replace("'", "''") & "'"
                            whereClause += "(" & .Columns(i).ToString & " IS NULL" & If(.Columns(i).DataType Is GetType(String), " OR " & .Columns(i).ToString & " = ''", "") & ")"

                        ElseIf currentValue = "" Then
                            whereClause += .Columns(i).ToString & " = "
                            ' The new value is empty. A real DBNull is written as NULL, and
                            ' anything else that reads as empty is written as ''.
                            strSql += If(IsDBNull(row(.Columns(i), DataRowVersion.Current)), "NULL", "''") 'This should not happen
                            whereClause += "'" & row(.Columns(i), DataRowVersion.Original).ToString.Replace("'", "''") & "'"
                        Else
                            ' Every value is written as a quoted literal with single quotes
                            ' doubled, including numbers and dates, so SQL Server must convert
                            ' them implicitly.
                            whereClause += .Columns(i).ToString & " = "
                            strSql += "'" & row(.Columns(i), DataRowVersion.Current).ToString.Replace("'", "''") & "'"
                            whereClause += "'" & row(.Columns(i), DataRowVersion.Original).ToString.Replace("'", "''") & "'"
                        End If


                    End If
                Next
                strSql = "UPDATE " & tableName & " SET " & strSql
                ' keyValue is a Long, so it is appended unquoted.
                strSql += " WHERE " & keyColumn & " = " & keyValue & " AND " & whereClause


            End With
        Catch ex As Exception
            CreateErrorEMailMessage("FB_RETURNEDAK_Upd", ex.StackTrace, ex.Message, True, "")
        End Try
        Return strSql
    End Function
    ''' <summary>
    ''' Same SET list as BuildConcurrentUpdateSql, but the WHERE clause holds only the key and does
    ''' not check original values.
    ''' </summary>
    Public Function BuildUpdateSql(ByRef dsSource As DataSet, ByVal tableName As String, ByVal keyColumn As String, ByVal keyValue As Long) As String
        Dim strSql As String = ""
        Dim row As DataRow
        Dim originalValue As String, currentValue As String

        Try
            row = dsSource.Tables(tableName).Rows(0)
            With dsSource.Tables(tableName)
                For i As Integer = 0 To .Columns.Count - 1
                    originalValue = "" & row(.Columns(i), DataRowVersion.Original)
                    currentValue = "" & row(.Columns(i), DataRowVersion.Current)
                    If originalValue <> currentValue Then
                        If strSql <> "" Then
                            strSql += ", "
                        End If

                        strSql += .Columns(i).ToString & " = "
                        If originalValue = "" Then
                            strSql += "'" & row(.Columns(i), DataRowVersion.Current).ToString.Replace("'", "''") & "'"
                        ElseIf currentValue = "" Then
                            ' As in the concurrent version, only a real DBNull becomes NULL; any
                            ' other empty current value becomes ''.
                            strSql += If(IsDBNull(row(.Columns(i), DataRowVersion.Current)), "NULL", "''") 'This should not happen
                        Else
                            strSql += "'" & row(.Columns(i), DataRowVersion.Current).ToString.Replace("'", "''") & "'"
                        End If
                    End If
                Next

                strSql = "UPDATE " & tableName & " SET " & strSql

                ' For the Customer table the statement is returned with no WHERE clause, and
                ' keyColumn and keyValue are not used.
                If tableName = "Customer" Then
                    Return strSql
                End If
                strSql += " WHERE " & keyColumn & " = " & keyValue
            End With
        Catch ex As Exception
            CreateErrorEMailMessage("FB_OTHER_Upd", ex.StackTrace, ex.Message, True, "")
        End Try
        Return strSql
    End Function

    ''' <summary>
    ''' Describes each changed column of row 0 as "Column from 'old'  to 'new", with entries
    ''' separated by vbNullChar. strDateTimeType only matters when it equals "Notes".
    ''' </summary>
    Public Function CreateUpdateAudit(ByRef origDataset As DataSet, ByVal strTableName As String, ByVal strDateTimeType As String) As String
        Dim strAudit As String = ""
        Dim origRow As DataRow
        Dim strOriginal As String, strCurrent As String
        Dim intCount As Int32
        Dim originalValue As String
        Dim CurrentValue As String

        Try
            'set up the original values 
            origRow = origDataset.Tables(strTableName).Rows(0)
            strOriginal = ""
            strCurrent = ""
            With origDataset.Tables(strTableName)
                For intCount = 0 To .Columns.Count - 1
                    ' ToString turns DBNull into "", so null and empty compare equal here as well.
                    originalValue = "" + origRow(.Columns(intCount), DataRowVersion.Original).ToString
                    CurrentValue = "" + origRow(.Columns(intCount), DataRowVersion.Current).ToString
                    If originalValue <> CurrentValue Then
                        If strAudit <> "" Then
                            strAudit += vbNullChar
                        End If
                        ' Only under "Notes" are DateTime columns reduced to HH:mm, unless only
                        ' the date changed; a null DateTime shows as NULL.
                        If strDateTimeType <> "Notes" Then
                            If originalValue = "" Then originalValue = "NULL"
                            If CurrentValue = "" Then CurrentValue = "NULL"

                            strAudit = strAudit & .Columns(intCount).ToString & " from '" & originalValue & "' " & " to '" & CurrentValue
                        Else
                            ' Detects the column type by its type name, so only System.DateTime
                            ' columns take the HH:mm path.
                            If origDataset.Tables(strTableName).Columns(intCount).DataType.Name = "DateTime" Then
                                ' Example: 09:30 becoming 10:15 is logged as "from '09:30'  to
                                ' '10:15". TimeValue parses the stored string.
                                strOriginal = If(originalValue = "", "NULL", String.Format("{0:HH:mm}", TimeValue(originalValue)))
                                strCurrent = If(CurrentValue = "", "NULL", String.Format("{0:HH:mm}", TimeValue(CurrentValue)))
                                ' If the times match, only the date part changed, so the full
                                ' original strings are logged instead.
                                If strOriginal = strCurrent Then
                                    strOriginal = originalValue
                                    strCurrent = CurrentValue
                                End If
                                strAudit = strAudit & .Columns(intCount).ToString & " from '" & strOriginal & "' " & " to '" & strCurrent
                            Else
                                If originalValue = "" Then originalValue = "NULL"
                                If CurrentValue = "" Then CurrentValue = "NULL"

                                strAudit = strAudit & .Columns(intCount).ToString & " from '" & originalValue & "' " & " to '" & CurrentValue
                            End If
                        End If
                    End If
                Next
            End With
            ' The audit text is capped at 500 characters, so a long list of changes is cut off and
            ' the last entry may be partial.
            strAudit = Left(strAudit, 500)
        Catch ex As Exception
            CreateErrorEMailMessage("CreateUpdateAudit", ex.StackTrace, ex.Message, True, "")
        End Try
        Return strAudit
    End Function
    ''' <summary>
    ''' Writes one audit row through the FB_AUDIT_INST stored procedure. It uses AuditIDNumber and
    ''' the Windows user name from My.User.Name.
    ''' </summary>
    Public Sub InsertAudit(ByVal taskCategory As String, ByVal auditType As String, ByVal typeItemId As Long)
        Dim command As New SqlCommand("FB_AUDIT_INST", SharedConnection)
        Try
            ' Opens the connection only when it is not already open. It is closed afterwards on
            ' both success and failure.
            If SharedConnection.State <> ConnectionState.Open Then SharedConnection.Open()
            command.Parameters.AddWithValue("@A_TaskCat", taskCategory)
            command.Parameters.AddWithValue("@A_IDNumber", AuditIDNumber)
            command.Parameters.AddWithValue("@A_Type", auditType)
            command.Parameters.AddWithValue("@A_TypeItemID", typeItemId)
            command.Parameters.AddWithValue("@A_LoggedAs", My.User.Name)
            command.CommandType = CommandType.StoredProcedure
            Dim rowsAffected As Integer = command.ExecuteNonQuery()
            SharedConnection.Close()
            command.Dispose()

        Catch ex As Exception
            SharedConnection.Close()
            CreateErrorEMailMessage("FB_AUDIT_INST", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Runs MJ_Inst_Check and converts its scalar result with CBool. If an exception is caught, the
    ''' function result was never assigned, so it returns False.
    ''' </summary>
    Public Function CheckMjInst(ByVal idNumber As String) As Boolean
        Dim strProc As String = "MJ_Inst_Check"
        Try

            Dim command As New SqlCommand(strProc, SharedConnection)
            command.CommandType = CommandType.StoredProcedure
            Dim param2 As SqlParameter = command.Parameters.AddWithValue("@MJ_IDNum", idNumber)
            ' Opens the connection only when its state is Closed, through the command, which holds
            ' the same shared connection.
            If SharedConnection.State = ConnectionState.Closed Then command.Connection.Open()
            ' If the query returns no rows, ExecuteScalar gives Nothing and CBool yields False. A
            ' DBNull result makes CBool throw, which also ends in False.
            CheckMjInst = CBool(command.ExecuteScalar())
            command = Nothing
            SharedConnection.Close()
        Catch ex As Exception
            SharedConnection.Close()
            CreateErrorEMailMessage("MJ_Inst_Check", ex.StackTrace, ex.Message, True, "")
        End Try
    End Function
    Public Function HasCatCommHeaderBody(ByVal seqNo As String) As Boolean
        Dim strProc As String = "CATCOMM_HEADER_BodySel"
        Try

            Dim command As New SqlCommand(strProc, SharedConnection)
            command.CommandType = CommandType.StoredProcedure
            Dim param2 As SqlParameter = command.Parameters.AddWithValue("@SEQNO", seqNo)
            If SharedConnection.State = ConnectionState.Closed Then command.Connection.Open()
            HasCatCommHeaderBody = CBool(command.ExecuteScalar())
            command = Nothing
            SharedConnection.Close()
        Catch ex As Exception
            SharedConnection.Close()
            CreateErrorEMailMessage("CATCOMM_HEADER_BodySel", ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    Public Function CheckNodFieldsTrigger(ByVal seqNo As String) As Boolean
        Dim strProc As String = "NOD_FIELDS_Tgr"

        Try

            Dim command As New SqlCommand(strProc, SharedConnection)
            command.CommandType = CommandType.StoredProcedure
            Dim param2 As SqlParameter = command.Parameters.AddWithValue("@SEQNO", seqNo)
            If SharedConnection.State = ConnectionState.Closed Then command.Connection.Open()
            CheckNodFieldsTrigger = CBool(command.ExecuteScalar())
            command = Nothing
            SharedConnection.Close()
        Catch ex As Exception
            SharedConnection.Close()
            CreateErrorEMailMessage("NOD_FIELDS_Tgr", ex.StackTrace, ex.Message, True, "")
        End Try
    End Function
    ''' <summary>
    ''' Looks for an open form whose Name matches frm.Name. If none matches, nothing happens.
    ''' </summary>
    Public Sub FormAlreadyOpen(ByRef frm As Form, ByVal closeIfOpen As Boolean)
        Dim openForm As Form
        Try
            For Each openForm In My.Application.OpenForms
                ' Forms are matched by Name only. The close, restore or bring-to-front action is
                ' then applied to the passed frm instance, not to the matched openForm.
                If openForm.Name = frm.Name Then
                    ' Closing and disposing frm would change OpenForms during the For Each, so the
                    ' method returns at once.
                    If closeIfOpen = True Then
                        frm.Close()
                        frm.Dispose()
                        Return
                    End If
                    ' A minimized form is only restored. BringToFront is called only when the form
                    ' was not minimized.
                    If frm.WindowState = FormWindowState.Minimized Then
                        frm.WindowState = FormWindowState.Normal
                    Else
                        frm.BringToFront()
                    End If
                    Return
                End If
            Next

        Catch ex As Exception
            CreateErrorEMailMessage("Form_AlreadyOpen", ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

End Module
End Namespace
