' Runs a numbered series of SQL statements against the database, with RunFixes walking a range of
' step numbers and RunFix mapping each number to a FixStep function. Every statement text and
' every error text comes from StringTable by numeric id, so the SQL itself is not written in this
' code. The FixStep functions and FixExtra share the module-level gConnection. Each statement
' opens it only when it is Closed, and each of these methods closes it at the end, so every method
' starts its work from a closed connection. UpdateVoucherAmount builds and closes a connection of
' its own.
Imports Platinum
Namespace Global.A
''' <summary>
''' Numbered one-off data-fix steps. Each statement runs in its own Try, so a failure is reported
''' through CreateErrorEMailMessage and the next statement still runs. No SqlTransaction is used, so
''' when a statement fails, the earlier statements of that step stay applied.
''' </summary>
Module DataFixes

    ''' <summary>
    ''' Runs every step number from startStep to endStep inclusive, in ascending order. For example,
    ''' RunFixes(2, 4) runs FixStep2, then FixStep3, then FixStep4. When startStep is greater than
    ''' endStep the loop body never runs, and a number that has no Case in RunFix is passed over
    ''' without any effect.
    ''' </summary>
    Sub RunFixes(ByVal startStep As Integer, ByVal endStep As Integer)
        Dim stepNo = startStep
        While stepNo <= endStep
            RunFix(stepNo)
            ' With VB's default integer overflow checking, this addition throws OverflowException
            ' when endStep is Integer.MaxValue, because stepNo would have to go past endStep for
            ' the loop to end.
            stepNo = stepNo + 1
        End While
    End Sub

''' <summary>
''' Maps one step number to its FixStep function. There is no Case Else, so any number outside 0 to
''' 7 does nothing. Numbers 0 and 1 both dispatch to FixStep1, so a range that starts at 0 runs
''' FixStep1 twice in a row.
''' </summary>
Private Sub RunFix(ByVal stepNo As Integer)
    Select Case stepNo
        Case 0
            FixStep1()
        Case 1
            FixStep1()
        Case 2
            FixStep2()
        Case 3
            FixStep3()
        Case 4
            ' These functions never assign a return value, so result always holds the Boolean
            ' default, False.
            Dim result As Boolean = FixStep4()
        Case 5
            Dim result As Boolean = FixStep5()
        Case 6
            Dim result As Boolean = FixStep6()
        Case 7
            FixStep7()
    End Select
End Sub
    ''' <summary>
    ''' Runs one stored statement on the shared gConnection and then closes that connection. Any
    ''' error is only shown to the user, and the function always returns False.
    ''' </summary>
    Public Function FixStep1() As Boolean
      Dim Sql As String
      ' The statement is looked up by id each time the step runs, so changing what this step does
      ' means changing the StringTable entry rather than this code.
      Sql = StringTable.GetString(238072)
      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         ' Only the Closed state triggers Open. An already Open connection is reused as it is. Any
         ' other state, such as Broken, reaches ExecuteScalar unopened, throws, and lands in the
         ' Catch.
         If gConnection.State = ConnectionState.Closed Then
            db.Connection.Open()
         End If
         ' ExecuteScalar is used here only to run the statement; the first-row, first-column value
         ' it returns is discarded.
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         ' 238262 is the error title id used by every FixStep failure, while the second id changes
         ' from step to step. ex.Message carries the database's own error text, and the True and
         ' empty-string arguments are the same in every call.
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(238299), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try
      ' Because this Close sits outside the Try, the connection is closed whether the statement
      ' succeeded or failed, and the next step has to reopen it.
      gConnection.Close()
    End Function

    ''' <summary>
    ''' Runs three statements in the order written, each in its own Try. The first reports failure
    ''' under message id 238299 and the other two under 238738, which is what tells apart a failure
    ''' in the first statement from one in the later two. The function returns False, since no value
    ''' is assigned.
    ''' </summary>
    Public Function FixStep2() As Boolean
      Dim Sql As String
      Sql = StringTable.GetString(238314)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         ' The state is read again before every statement. If Open threw in an earlier block, the
         ' connection is still Closed, so this block tries to open it again.
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(238299), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      ' Assigning Sql replaces the previous text, and a new command object is built for it, so no
      ' settings carry over from one statement to the next.
      Sql = StringTable.GetString(238516)
      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            ' db.Connection is the gConnection object passed to the SqlCommand constructor, so
            ' opening it here opens the shared connection.
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(238738), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(238753)
      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(238738), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try
      ' Reached after all three blocks whatever their outcome, so this step hands back a closed
      ' connection.
      gConnection.Close()
    End Function

    ''' <summary>
    ''' Single-statement step with the same shape as FixStep1, using statement id 238967 and error
    ''' message id 239217. It returns False, since no value is assigned.
    ''' </summary>
    Public Function FixStep3() As Boolean
      Dim Sql As String
      Sql = StringTable.GetString(238967)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         If gConnection.State = ConnectionState.Closed Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(239217), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try
      gConnection.Close()
    End Function

    ''' <summary>
    ''' Runs five statements in the order written, and every failure reports under message id
    ''' 239486. An error report therefore does not by itself say which of the five failed; only the
    ''' ex.Message text tells them apart.
    ''' </summary>
    Public Function FixStep4() As Boolean
      Dim Sql As String
      Sql = StringTable.GetString(239232)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(239486), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      ' Each statement depends on the one before it only through the database state and the shared
      ' connection. No value flows between the blocks in code.
      Sql = StringTable.GetString(239501)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(239486), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(239727)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(239486), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(239945)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(239486), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(240191)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(239486), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try
      ' Closes the connection once, after all five statements, not after each one.
      gConnection.Close()
    End Function

    ''' <summary>
    ''' Runs four statements in order, all reporting failures under message id 245147. It returns
    ''' False, since no value is assigned.
    ''' </summary>
    Public Function FixStep5() As Boolean
      Dim Sql As String
      Sql = ""
      Sql = StringTable.GetString(241095)
      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         ' The scalar result is held in iTmp only inside this Try block and does nothing further.
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(245147), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(245162)
      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(245147), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      '更新轉入的共通車號存放部門，更改為替代資產
      Sql = StringTable.GetString(247798)
      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         ' Unlike the other statements in this module, this one uses ExecuteNonQuery, which
         ' returns the number of rows affected. That count is stored in iTmp and not used
         ' afterwards.
         Dim iTmp As Integer = db.ExecuteNonQuery()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(245147), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(247930)
      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(245147), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try
      ' Closing here also covers the case where the last block failed before Open, because Close
      ' on a connection that is already closed does nothing.
      gConnection.Close()
    End Function

    ''' <summary>
    ''' Runs about twenty statements in a fixed order, plus one statement that runs only when a
    ''' lookup query returns no value. That lookup is the only result in this function that affects
    ''' control flow; every other result is discarded. Most failures report under message id 248898,
    ''' but the three statements with ids 257949, 264560 and 269026 report under 264543.
    ''' </summary>
    Public Function FixStep6() As Boolean
      Dim tResult As String
      Dim Sql As String = ""

      '先查詢是否有CD
      Sql = StringTable.GetString(248148)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      '需排掉沒有入帳的 'AT','UK'
      Sql = StringTable.GetString(248913)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(249671)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(250433)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(251231)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(252017)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(253421)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(254919)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(255311)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try


      ' tResult is reset to empty before the lookup, so if the lookup throws, tResult is still
      ' empty afterwards.
      tResult = ""
      Sql = StringTable.GetString(255533)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         ' ExecuteScalar returns null when the query yields no rows, and concatenating that with
         ' an empty string gives an empty string. The test below therefore treats "no row" and
         ' "query failed" the same way.
         tResult = "" & db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      ' The conditional statement runs only when the lookup gave no value. For example, a lookup
      ' returning 7 makes tResult "7" and skips the statement, while an empty result or an
      ' exception in the lookup leaves tResult "" and runs it.
      If tResult = "" Then
         Sql = StringTable.GetString(255610)

         Try
            Dim db As New SqlClient.SqlCommand(Sql, gConnection)
            db.CommandType = CommandType.Text
            Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
            If eConnState Then
               db.Connection.Open()
            End If
            db.ExecuteScalar()
            db = Nothing
         Catch ex As Exception
            CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
         End Try

      End If


      ' This statement and all later ones run regardless of whether the conditional statement
      ' above ran.
      Sql = StringTable.GetString(255693)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(256479)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(256891)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(257715)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try


      ' This block and the next two report failures under message id 264543 instead of 248898,
      ' which separates this group in the error reports.
      Sql = StringTable.GetString(257949)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(264543), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(264560)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(264543), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(269026)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(264543), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(270658)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         ' From this statement onward, failures report under message id 248898 again.
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(270868)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(271114)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(273590)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(273806)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(275970)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(277710)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(277946)

      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try
      ' The connection is closed once, after every statement, including the conditional one, has
      ' had its turn.
      gConnection.Close()
    End Function
    ''' <summary>
    ''' Runs two statements inside a single Try. If the first fails, the second is skipped; if the
    ''' second fails, the first has already run. Both failures report under message id 283810.
    ''' gConnection is closed afterwards, as in the FixStep functions.
    ''' </summary>
    Sub FixExtra()
      Dim Sql As String
      Sql = StringTable.GetString(282892)
      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing

         ' This reuses the same Sql variable and the same shared connection. It is reached only if
         ' the first statement ran without throwing.
         Sql = StringTable.GetString(283024)
         Dim db1 As New SqlClient.SqlCommand(Sql, gConnection)
         db1.CommandType = CommandType.Text
         Dim eConnState1 As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState1 Then
            db1.Connection.Open()
         End If
         db1.ExecuteScalar()
         db1 = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(283810), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try
      gConnection.Close()
    End Sub

    ''' <summary>
    ''' Uses its own new SqlConnection built from GetConnectionString instead of gConnection. It
    ''' therefore neither needs the shared connection to be in any state nor closes it. Its error
    ''' title and message ids differ from those in the FixStep functions, and it always returns
    ''' False.
    ''' </summary>
    Public Function UpdateVoucherAmount() As Boolean
      Dim ConnStr As String = ""
      ' GetConnectionString is called on every run, and a new SqlConnection object is built from
      ' its result, so this method does not depend on gConnection at all.
      ConnStr = GetConnectionString()
      Dim Connection As New SqlClient.SqlConnection(ConnStr)
      Dim sSql As String = StringTable.GetString(283845) ''修改金額為總傳票資料金額

      Try
         Dim db As New SqlClient.SqlCommand(sSql, Connection)
         db.CommandType = CommandType.Text
         ' A newly constructed SqlConnection starts in the Closed state, so on this path Open is
         ' always called.
         If Connection.State = ConnectionState.Closed Then
            db.Connection.Open()
         End If
         db.ExecuteScalar()
         db = Nothing

      Catch ex As Exception
         ' If Open throws, for example because of a bad connection string, the failure is reported
         ' here under ids 283942 and 283981, just as a failing statement would be.
         CreateErrorEMailMessage(StringTable.GetString(283942), StringTable.GetString(283981), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗

      End Try
      ' Runs after the Try whether the statement succeeded or not. If Open had thrown, the
      ' connection was never opened and this Close does nothing.
      Connection.Close()

    End Function

    ''' <summary>
    ''' Runs three statements in order. The first reports failure under 248898, the same message id
    ''' most of FixStep6 uses, and the other two under 285914. It returns False, since no value is
    ''' assigned.
    ''' </summary>
    Public Function FixStep7() As Boolean
      Dim Sql As String
      Sql = ""

      Sql = StringTable.GetString(284004)
      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(248898), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(285020)
      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         ' Unlike its neighbours, this call does not even store the scalar result; the statement
         ' is run for its effect alone.
         db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(285914), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try

      Sql = StringTable.GetString(285929)
      Try
         Dim db As New SqlClient.SqlCommand(Sql, gConnection)
         db.CommandType = CommandType.Text
         Dim eConnState As Boolean = gConnection.State = ConnectionState.Closed
         If eConnState Then
            db.Connection.Open()
         End If
         Dim iTmp As Object = db.ExecuteScalar()
         db = Nothing
      Catch ex As Exception
         CreateErrorEMailMessage(StringTable.GetString(238262), StringTable.GetString(285914), ex.Message, True, "") ''SQL錯誤||SQL查詢指令執行失敗
      End Try
      ' Leaves gConnection closed, so any later caller using the shared connection has to open it
      ' again.
      gConnection.Close()
End Function
End Module
End Namespace
