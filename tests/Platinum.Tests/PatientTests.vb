Imports System.Data.SqlClient
Imports System.Windows.Forms

' Patient jobs run through the program's own forms against the SQL Server stand-in: the quick add from frmMain's Add Patient.
Public Class PatientTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Connection string kept for Scalar, which reads the database directly instead of going
    ''' through the forms.
    ''' </summary>
    Private ReadOnly mCs As String

    Public Sub New(fixture As SqlServerFixture)
        mCs = fixture.ConnectionString
        UseDatabase(fixture)
    End Sub

    ''' <summary>
    ''' Opens a fresh connection for each query and returns the first column of the first row. Using
    ''' closes the connection even when the query throws.
    ''' </summary>
    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mCs)
            cn.Open()
            Return New SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub QuickAddFromAddPatientFillsThePickList()
        Dim main = MainWithPatient()
        Answered(Sub() main.Show())
        main.btnAddPatient.PerformClick()
        Dim quick = Global.Platinum.My.MyProject.Forms.frmAddPatientQuick
        quick.txtFirstName.Text = "Ann"
        quick.txtLastName.Text = "Rowe"
        quick.txtHPhone.Text = "5559876543"
        Answered(Sub() quick.btnUpdate.PerformClick())
        main.Hide()
        ' Exactly one row: the quick add must store the patient once.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Patient WHERE FirstName = 'Ann' AND LastName = 'Rowe'")))
        ' A pick-list entry is "Last, First" padded to 25 characters, then the home phone: "Rowe,
        ' Ann" plus 16 spaces, then 5559876543. Items are trimmed before the comparison, so only
        ' the outer spaces are dropped.
        Assert.Contains("Rowe, Ann".PadRight(25) & "5559876543", main.cboPatients.Items.Cast(Of A.Basic_Validation_Module.Combo_Item).Select(Function(c) c.Item_Text.Trim()).ToList())
    End Sub
End Class
