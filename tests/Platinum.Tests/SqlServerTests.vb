Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' Starts the SQL Server stand-in (stubs/SqlServer, built beside the solution) on a free port with an empty data folder.
Public Class SqlServerFixture
    Implements IDisposable

    ''' <summary>
    ''' Pooling is off, so each Open makes a new physical connection and none lingers once Dispose
    ''' kills the server.
    ''' </summary>
    Public ReadOnly ConnectionString As String
    Private ReadOnly mServer As Process
    Private ReadOnly mData As String

    Public Sub New()
        Dim port As Integer
        ' Each fixture gets a new, uniquely named data folder, so test classes never share
        ' database files; Dispose deletes it.
        mData = Path.Combine(Path.GetTempPath(), "sqlstandin-" & Guid.NewGuid().ToString("N"))
        ' The data folder is passed quoted after the program path, and port must come back filled
        ' by StartStandIn, since the connection string reads it next.
        mServer = StartStandIn("SqlServer", Function(p) p & " """ & mData & """", port)
        ConnectionString = "Data Source=127.0.0.1," & port & ";Initial Catalog=Platinum;User ID=PlatinumUser;Password=x;Pooling=false"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The process is killed and then awaited, so it has ended before its data folder is
        ' deleted.
        mServer.Kill()
        mServer.WaitForExit()
        Directory.Delete(mData, True)
    End Sub
End Class

Public Class SqlServerTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly mCn As SqlConnection

    ''' <summary>
    ''' Each test instance opens its own connection to the class's shared server.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        mCn = New SqlConnection(fixture.ConnectionString)
        mCn.Open()
    End Sub

    <Fact>
    Public Sub BatchReturnsRowsOfTheSchema()
        Dim cmd As New SqlCommand("INSERT INTO tblError64 (ErrorMessage, ErrorUser) VALUES(@m, @u); SELECT SCOPE_IDENTITY()", mCn)
        cmd.Parameters.AddWithValue("@m", "disk full")
        cmd.Parameters.AddWithValue("@u", "Admin")
        Dim id As Integer = CInt(cmd.ExecuteScalar())
        ' Reading the row back by the identity that SCOPE_IDENTITY returned checks both the insert
        ' and the bracketed dbo table name.
        Using r As SqlDataReader = New SqlCommand("SELECT TOP 1 ErrorMessage, ErrorUser FROM [dbo].[tblError64] WHERE ErrorID = " & id, mCn).ExecuteReader()
            Assert.True(r.Read())
            Assert.Equal("disk full", r.GetString(0))
        End Using
    End Sub

    <Fact>
    Public Sub ProcedureReturnsOutputParameterAndStatus()
        ' The procedure doubles @a into the output @b and returns 7: with @a = 21, @b must come
        ' back as 42 and the return status as 7.
        Dim create As New SqlCommand("CREATE PROCEDURE usp_TestDouble @a int, @b int OUTPUT AS SELECT @b = @a * 2; RETURN 7;", mCn)
        create.ExecuteNonQuery()
        Dim cmd As New SqlCommand("usp_TestDouble", mCn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@a", 21)
        cmd.Parameters.Add("@b", SqlDbType.Int).Direction = ParameterDirection.Output
        ' The ReturnValue parameter receives the RETURN status; output and return values are
        ' filled only once the command has run.
        cmd.Parameters.Add("@r", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
        cmd.ExecuteNonQuery()
        Assert.Equal(42, cmd.Parameters("@b").Value)
        Assert.Equal(7, cmd.Parameters("@r").Value)
    End Sub

    <Fact>
    Public Sub BadStatementRaisesSqlException()
        Dim bad As New SqlCommand("SELECT * FROM NoSuchTable", mCn)
        ' After the failed statement, the same connection must still answer a query, so an error
        ' leaves the session usable.
        Assert.Throws(Of SqlException)(Sub() bad.ExecuteReader())
        Assert.Equal(1, CInt(New SqlCommand("SELECT 1", mCn).ExecuteScalar()))
    End Sub
End Class
