Imports Platinum
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Windows.Forms
Imports System.Drawing
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.ComponentModel

Imports Excel = Microsoft.Office.Interop.Excel
Imports ExcelWB = Microsoft.Office.Interop.Excel.Workbook
Imports ExcelWS = Microsoft.Office.Interop.Excel.Worksheet
Imports ExcelDataType = Microsoft.Office.Interop.Excel.XlCellType
Imports WordType = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports System.ComponentModel.TypeConverter

Namespace Global.A
Partial Module Application_Function
#Region "License Checker"
    ''' <summary>
    ''' Gates login on a user-count limit and a connection-count limit read from SQL Server. It also
    ''' runs store, update, release and remove statements keyed on the machine name or the user
    ''' name. Every database method shares the one connection exposed by SqlCon, opens it only if it
    ''' is closed, and closes it on both success and failure, so a caller that had it open finds it
    ''' closed afterwards. CheckLicense picks the admin check or the multi-user check from the login
    ''' form's state, and the limit-exceeded checks call LogOutComputer when over the limit.
    ''' Failures inside each Try go to CreateErrorEMailMessage and are not rethrown.
    ''' </summary>
    Public ReadOnly Property SqlCon As SqlConnection
        Get
            Return gConnection
        End Get
    End Property
    Public ReadOnly Property CurrentUser As String
        Get
            Return gUserName
        End Get
    End Property
    ''' <summary>
    ''' Ceiling for the scalar read by the user-count checks. At its default of 0 any count fails
    ''' CheckAdminLicense, and any positive count is exceeded in IsUserLimitExceeded.
    ''' </summary>
    Public MaxUsers As Integer
    ''' <summary>
    ''' Ceiling compared against the scalar read in IsConnectionLimitExceeded. At its default of 0
    ''' any positive count is treated as exceeded.
    ''' </summary>
    Public MaxConnections As Integer

    ''' <summary>
    ''' Returns the query's scalar as an Integer. On any failure the error is reported and the
    ''' local's default 0 comes back, so a 0 cannot tell an empty result from an error.
    ''' </summary>
    Public Function GetLicenseCount() As Integer
        Dim licenseCount As Integer
        Dim query As String = EncodedStrings.GetText(294769)
        Try
            If SqlCon.State = ConnectionState.Closed Then
                SqlCon.Open()
            End If
            Dim cmd As New SqlCommand(query, SqlCon)
            cmd.CommandType = CommandType.Text
            ' The Object from ExecuteScalar is converted implicitly. A Nothing result (no rows)
            ' becomes 0, while a DBNull value throws and lands in the Catch.
            licenseCount = cmd.ExecuteScalar()
            cmd = Nothing
            SqlCon.Close()
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(294892), ex.StackTrace, ex.Message, True, "")
        End Try
        Return licenseCount
    End Function

    ''' <summary>
    ''' The three branches cover every case. The user name matching the one text goes to
    ''' CheckAdminLicense whatever the checkbox says. Any other name is let in without a query when
    ''' the checkbox is clear, and goes to CheckMultiUserLicense when it is ticked.
    ''' </summary>
    Public Function CheckLicense() As Boolean
        If My.Forms.frmLogin.cboUserName.Text = EncodedStrings.GetText(60093) Then
            Return CheckAdminLicense()
        ElseIf My.Forms.frmLogin.cboUserName.Text <> EncodedStrings.GetText(60093) And My.Forms.frmLogin.chkCheckLicense.Checked = False Then
            Return True
        ElseIf My.Forms.frmLogin.cboUserName.Text <> EncodedStrings.GetText(60093) And My.Forms.frmLogin.chkCheckLicense.Checked = True Then
            Return CheckMultiUserLicense()
        End If
    End Function
    ''' <summary>
    ''' Adds the current user as one more user unless IsUserLoggedIn says the user is already
    ''' counted. Example with MaxUsers 5 and a scalar of 5: an already logged-in user gives 5, which
    ''' passes. A new user gives 6 and is refused with a message box.
    ''' </summary>
    Public Function CheckMultiUserLicense() As Boolean
        Dim userCount As Integer
        Dim totalUsers As Integer
        Dim query As String = EncodedStrings.GetText(294965)
        Try
            If SqlCon.State = ConnectionState.Closed Then
                SqlCon.Open()
            End If
            Dim cmd As New SqlCommand(query, SqlCon)
            cmd.CommandType = CommandType.Text
            userCount = cmd.ExecuteScalar()
            cmd = Nothing
            SqlCon.Close()
            ' IsUserLoggedIn returns False on its own errors, so a failed lookup falls through to
            ' the +1 branch and makes refusal more likely.
            If IsUserLoggedIn() = True Then
                totalUsers = userCount
            Else
                totalUsers = userCount + 1
            End If
            If totalUsers > MaxUsers Then
                Dim msg As String = EncodedStrings.GetText(295109) & MaxUsers & EncodedStrings.GetText(295214)
                MsgBox(msg, MsgBoxStyle.Information, EncodedStrings.GetText(295382))
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(295435), ex.StackTrace, ex.Message, True, "")
            ' A failed query lets the login continue: the error is reported and True is returned.
            ' The limit-exceeded checks do the opposite and return True, meaning exceeded, on
            ' error.
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Asks the database, with a query built around the selected user's Item_Value, whether that
    ''' user is already recorded. Only a scalar of exactly 1 counts as logged in, so 0, 2 or more
    ''' all return False.
    ''' </summary>
    Public Function IsUserLoggedIn() As Boolean
        Dim i As Integer
        ' Needs a Combo_Item selected in frmLogin's user combo. This cast and the Item_Value read
        ' sit before the Try, so an empty selection raises to the caller instead of being
        ' reported.
        Dim userId As Long = DirectCast(My.Forms.frmLogin.cboUserName.SelectedItem, Combo_Item).Item_Value
        ' userId is a Long, so it is concatenated as digits and needs no quote doubling, unlike
        ' the user-name queries below.
        Dim query As String = EncodedStrings.GetText(295498) & userId & EncodedStrings.GetText(295632)
        Try
            If SqlCon.State = ConnectionState.Closed Then
                SqlCon.Open()
            End If
            Dim cmd As New SqlCommand(query, SqlCon)
            cmd.CommandType = CommandType.Text
            i = cmd.ExecuteScalar()
            cmd = Nothing
            SqlCon.Close()
            If i = 1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(295679), ex.StackTrace, ex.Message, True, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Uses the same query and message as CheckMultiUserLicense, but always adds one without asking
    ''' IsUserLoggedIn. With MaxUsers 5, a scalar of 5 already gives 6 and refuses the login.
    ''' </summary>
    Public Function CheckAdminLicense() As Boolean
        Dim userCount As Integer
        Dim totalUsers As Integer
        Dim query As String = EncodedStrings.GetText(294965)
        Try
            If SqlCon.State = ConnectionState.Closed Then
                SqlCon.Open()
            End If
            Dim cmd As New SqlCommand(query, SqlCon)
            cmd.CommandType = CommandType.Text
            userCount = cmd.ExecuteScalar()
            cmd = Nothing
            SqlCon.Close()
            totalUsers = userCount + 1
            If totalUsers > MaxUsers Then
                Dim msg As String = EncodedStrings.GetText(295109) & MaxUsers & EncodedStrings.GetText(295214)
                MsgBox(msg, MsgBoxStyle.Information, EncodedStrings.GetText(295382))
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(295738), ex.StackTrace, ex.Message, True, "")
            ' As in the multi-user check, a query failure allows the login.
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Tests the raw scalar with no +1, so the current user is not added. With MaxUsers 5, a value
    ''' of 5 passes and 6 is exceeded.
    ''' </summary>
    Public Function IsUserLimitExceeded() As Boolean
        Dim userCount As Integer
        Dim query As String = EncodedStrings.GetText(294965)
        Try
            If SqlCon.State = ConnectionState.Closed Then
                SqlCon.Open()
            End If
            Dim cmd As New SqlCommand(query, SqlCon)
            cmd.CommandType = CommandType.Text
            Dim result As Integer = cmd.ExecuteScalar()
            cmd = Nothing
            SqlCon.Close()
            userCount = result

            If userCount > MaxUsers Then
                Dim msg As String = EncodedStrings.GetText(295109) & MaxUsers & EncodedStrings.GetText(295214)
                MsgBox(msg, MsgBoxStyle.Information, EncodedStrings.GetText(295382))
                ' Being over the limit also runs LogOutComputer's release statement before True is
                ' returned. The caller only sees the Boolean.
                LogOutComputer()
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(295799), ex.StackTrace, ex.Message, True, "")
            ' An error here reports True, the same as an exceeded limit, so a caller acting on
            ' True also acts on a failed query.
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Same shape as IsUserLimitExceeded but with its own query, message texts and MaxConnections.
    ''' A count equal to MaxConnections is still allowed because the test is strictly greater.
    ''' </summary>
    Public Function IsConnectionLimitExceeded() As Boolean
        Dim connectionCount As Integer
        Dim query As String = EncodedStrings.GetText(295870)
        Try
            If SqlCon.State = ConnectionState.Closed Then
                SqlCon.Open()
            End If
            Dim cmd As New SqlCommand(query, SqlCon)
            cmd.CommandType = CommandType.Text
            Dim result As Integer = cmd.ExecuteScalar()
            cmd = Nothing
            SqlCon.Close()
            connectionCount = result

            If connectionCount > MaxConnections Then
                Dim msg As String = EncodedStrings.GetText(295997) & MaxConnections & EncodedStrings.GetText(296102)
                MsgBox(msg, MsgBoxStyle.Information, EncodedStrings.GetText(296270))
                LogOutComputer()
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(296323), ex.StackTrace, ex.Message, True, "")
            Return True
        End Try
    End Function
#Region "Update Database"

#Region "Store User"
    ''' <summary>
    ''' The only statement in this module that passes its values as SqlParameters (the current user
    ''' name and Environment.MachineName) rather than concatenating them into the text.
    ''' </summary>
    Public Sub StoreUser()
        Try
            Dim user As String = CurrentUser
            Dim computer As String = Environment.MachineName
            Dim query As String = EncodedStrings.GetText(296394)
            Dim cmd As New SqlCommand(query, SqlCon)
            Dim p1 As SqlParameter = cmd.Parameters.AddWithValue(EncodedStrings.GetText(296550), user)
            cmd.Parameters.AddWithValue(EncodedStrings.GetText(296567), computer)
            ' Open goes through cmd.Connection, which is the same shared SqlCon the command was
            ' built with.
            If SqlCon.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            cmd.ExecuteNonQuery()
            SqlCon.Close()
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(296600), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
#End Region

#Region "Store Computer"
    ''' <summary>
    ''' All five dispatchers (StoreComputer, UpdateComputer, ReleaseComputer, RemoveComputer and
    ''' LogOutComputer) make the same choice. A CurrentUser equal to the one text keys the statement
    ''' on Environment.MachineName, and any other name keys it on the user name itself.
    ''' </summary>
    Public Sub StoreComputer()
        If CurrentUser = EncodedStrings.GetText(112051) Then
            StoreComputerByMachine()
        Else
            StoreComputerByUser()
        End If
    End Sub
    ''' <summary>
    ''' Places the machine name between two fixed text pieces and executes it. The affected-row
    ''' count is not checked, so a statement that matches nothing still finishes silently.
    ''' </summary>
    Public Sub StoreComputerByMachine()
        Try
            Dim computer As String = Environment.MachineName
            Dim query As String = EncodedStrings.GetText(296645) & computer & EncodedStrings.GetText(68543)
            Dim cmd As New SqlCommand(query, SqlCon)
            If SqlCon.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            cmd.ExecuteNonQuery()
            SqlCon.Close()
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(296756), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
    ''' <summary>
    ''' The value used here is CurrentUser, not the machine name, whatever the local is called.
    ''' </summary>
    Public Sub StoreComputerByUser()
        Try
            Dim computer As String = CurrentUser
            ' Each apostrophe in the user name is doubled before concatenation, which is T-SQL's
            ' escape for a quote inside a string literal.
            Dim query As String = EncodedStrings.GetText(296811) & Replace(computer, "'", "''") & EncodedStrings.GetText(68543)
            Dim cmd As New SqlCommand(query, SqlCon)
            If SqlCon.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            cmd.ExecuteNonQuery()
            SqlCon.Close()
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(296926), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as StoreComputerByMachine with a different leading text. Its error report
    ''' reuses the message text of the other by-machine methods.
    ''' </summary>
    Public Sub UpdateComputerByMachine()
        Try
            Dim computer As String = Environment.MachineName
            Dim query As String = EncodedStrings.GetText(296985) & computer & EncodedStrings.GetText(68543)
            Dim cmd As New SqlCommand(query, SqlCon)
            If SqlCon.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim result As Integer = cmd.ExecuteNonQuery()
            SqlCon.Close()
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(296756), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
    ''' <summary>
    ''' By-user counterpart of UpdateComputerByMachine, sharing its error text with the other
    ''' by-user methods.
    ''' </summary>
    Public Sub UpdateComputerByUser()
        Try
            Dim computer As String = CurrentUser
            Dim query As String = EncodedStrings.GetText(297098) & Replace(computer, "'", "''") & EncodedStrings.GetText(68543)
            Dim cmd As New SqlCommand(query, SqlCon)
            If SqlCon.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim line As Integer = cmd.ExecuteNonQuery()
            SqlCon.Close()
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(296926), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
    Public Sub UpdateComputer()
        If CurrentUser = EncodedStrings.GetText(112051) Then
            UpdateComputerByMachine()
        Else
            UpdateComputerByUser()
        End If
    End Sub
    ''' <summary>
    ''' Chooses the release variant with the same CurrentUser test as StoreComputer.
    ''' </summary>
    Public Sub ReleaseComputer()
        If CurrentUser = EncodedStrings.GetText(112051) Then
            ReleaseComputerByMachine()
        Else
            ReleaseComputerByUser()
        End If
    End Sub
    ''' <summary>
    ''' Store, update, release and remove differ only in their leading query text. Each appends the
    ''' same closing text 68543 after the key.
    ''' </summary>
    Public Sub ReleaseComputerByMachine()
        Try
            Dim computer As String = Environment.MachineName
            Dim query As String = EncodedStrings.GetText(297215) & computer & EncodedStrings.GetText(68543)
            Dim cmd As New SqlCommand(query, SqlCon)
            If SqlCon.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim result As Integer = cmd.ExecuteNonQuery()
            SqlCon.Close()
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(296756), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
    Public Sub ReleaseComputerByUser()
        Try
            Dim computer As String = CurrentUser
            Dim query As String = EncodedStrings.GetText(297324) & Replace(computer, "'", "''") & EncodedStrings.GetText(68543)
            Dim cmd As New SqlCommand(query, SqlCon)
            If SqlCon.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            cmd.ExecuteNonQuery()
            SqlCon.Close()
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(296926), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
    ''' <summary>
    ''' Remove variant keyed on the machine name. Like the other statements here, it gives the
    ''' caller no sign of whether anything was removed.
    ''' </summary>
    Public Sub RemoveComputerByMachine()
        Try
            Dim computer As String = Environment.MachineName
            Dim query As String = EncodedStrings.GetText(297437) & computer & EncodedStrings.GetText(68543)
            Dim cmd As New SqlCommand(query, SqlCon)
            If SqlCon.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim result As Integer = cmd.ExecuteNonQuery()
            SqlCon.Close()
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(296756), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
    Public Sub RemoveComputerByUser()
        Try
            Dim computer As String = CurrentUser
            Dim query As String = EncodedStrings.GetText(297548) & Replace(computer, "'", "''") & EncodedStrings.GetText(68543)
            Dim cmd As New SqlCommand(query, SqlCon)
            If SqlCon.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            cmd.ExecuteNonQuery()
            SqlCon.Close()
        Catch ex As Exception
            SqlCon.Close()
            CreateErrorEMailMessage(EncodedStrings.GetText(296926), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same dispatch as StoreComputer, choosing the remove variant.
    ''' </summary>
    Public Sub RemoveComputer()
        If CurrentUser = EncodedStrings.GetText(112051) Then
            RemoveComputerByMachine()
        Else
            RemoveComputerByUser()
        End If
    End Sub
    ''' <summary>
    ''' Makes the same choice and calls the same two methods as ReleaseComputer, so logging out is a
    ''' release, not a removal. IsUserLimitExceeded and IsConnectionLimitExceeded both call this
    ''' when over their limit.
    ''' </summary>
    Public Sub LogOutComputer()
        If CurrentUser = EncodedStrings.GetText(112051) Then
            ReleaseComputerByMachine()
        Else
            ReleaseComputerByUser()
        End If
    End Sub
#End Region
#End Region
#End Region
End Module
End Namespace
