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

    <Fact>
    Public Sub DiagnosisIsAllocatedToThePatient()
        Scalar("INSERT INTO Codes_Activity (ActivityId, Code) VALUES (1, 'J45 Asthma')")
        Using f As New Platinum.frmDiagnosis
            Run(f, AddressOf f.Show)
            f.txtPatientId.Text = "7"
            f.txtActivityTypeId.Text = "1"
            Run(f, Sub() f.LoadDiagnosis(1))
            f.cboCode.SelectedIndex = 0
            ' After the save the dialog refreshes the lists of frmMain's selected patient, which fails here: none
            ' can be selected (the prescriptions' data set takes its names from the string table, ""), and the main
            ' window left by another test reads another database.
            Try
                Run(f, AddressOf f.btnUpdate.PerformClick)
            Catch ex As Exception When TypeOf ex Is NullReferenceException OrElse TypeOf ex Is SqlException
            End Try
        End Using
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM ZItemPtDiagnosis WHERE PatientID = 7 AND Diagnosis = 'J45 Asthma'")))
    End Sub
End Class
