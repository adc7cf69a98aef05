Imports System.Data.SqlClient
Imports System.Windows.Forms

' Program options are saved by frmOptions' own OK button against the SQL Server stand-in.
Public Class OptionsTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly mCs As String

    Public Sub New(fixture As SqlServerFixture)
        mCs = fixture.ConnectionString
        UseDatabase(fixture)
    End Sub

    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mCs)
            cn.Open()
            Return New SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    ' Runs the step, closing every other form it opens (the error and message boxes).
    Private Shared Sub Run(f As Form, stepToRun As Action)
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each other As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o IsNot f).ToList()
                                        other.Close()
                                    Next
                                End Sub
        closer.Start()
        stepToRun()
        closer.Stop()
    End Sub

    <Fact>
    Public Sub SavingTheProgramOptionsWritesTheRow()
        Scalar("INSERT INTO maProgramOptions (SystemName, RoomSize) VALUES ('Old', 1)")
        Using f As New Platinum.frmOptions
            Run(f, AddressOf f.Show)
            ' The OK button checks these three before it saves.
            f.txtSystemName.Text = "Clinic"
            f.txtRingTime.Text = "5"
            f.txtStamp.Text = "S"
            f.txtSearchResults.Text = "Front desk"
            f.txtUserID.Text = "Main clinic"
            f.txtRoomCols.Text = "4"
            f.teTrackingInterval.Text = "15"
            f.chkDoctor.Checked = True
            Run(f, AddressOf f.btnUpdate.PerformClick)
        End Using
        ' Both saves store the System Name box as SystemName.
        Assert.Equal("Clinic", Scalar("SELECT SystemName FROM maProgramOptions"))
        Assert.Equal(4, CInt(Scalar("SELECT RoomSize FROM maProgramOptions")))
        Assert.True(CBool(Scalar("SELECT CheckEligibility FROM maProgramOptions")))
    End Sub
End Class
