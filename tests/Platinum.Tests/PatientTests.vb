Imports System.Data.SqlClient
Imports System.Windows.Forms

' Patient jobs run through the program's own forms against the SQL Server stand-in.
Public Class PatientTests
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

    ' Runs the step, closing the message boxes it opens.
    Private Shared Sub Run(f As Form, stepToRun As Action)
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each other As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o IsNot f AndAlso o.Modal).ToList()
                                        other.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            stepToRun()
        Finally
            closer.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub QuickAddSavesThePatient()
        Using f As New Platinum.frmAddPatientQuick
            Run(f, AddressOf f.Show)
            f.txtFirstName.Text = "Ann"
            f.txtLastName.Text = "Rowe"
            f.txtSource.Text = "Patient"
            Run(f, AddressOf f.btnUpdate.PerformClick)
        End Using
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Patient WHERE FirstName = 'Ann' AND LastName = 'Rowe'")))
    End Sub
End Class
