Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports A.Basic_Validation_Module

' Saving in the maintenance forms writes the row through the form's own save button, on the SQL
' Server stand-in.
Public Class MaintenanceTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Scalar uses this connection string to check rows through its own connections, apart from the
    ''' ones the forms open.
    ''' </summary>
    Private ReadOnly mCs As String

    Public Sub New(fixture As SqlServerFixture)
        mCs = fixture.ConnectionString
        UseDatabase(fixture)
    End Sub

    ''' <summary>
    ''' Each query opens a fresh connection and returns the first column of the first row; the Using
    ''' closes the connection again.
    ''' </summary>
    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mCs)
            cn.Open()
            Return New SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    ' Runs the step, closing every other form it opens (the error and message boxes).
    Private Shared Sub Run(f As Form, stepToRun As Action)
        ' Unlike Answered, this closes every open form except f, modal or not, and it presses no
        ' button.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    ' ToList takes a snapshot of OpenForms, because closing a form
                                    ' changes that collection while it is being walked.
                                    For Each other As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o IsNot f).ToList()
                                        other.Close()
                                    Next
                                End Sub
        closer.Start()
        stepToRun()
        closer.Stop()
    End Sub

    <Fact>
    Public Sub SavingANewLocationAddsItsRow()
        ' The value is set by hand because UseDatabase stops before the licence check that would
        ' set it.
        A.modLicence.gintLocations = 10 ' as frmMain's start reads it from the licence
        Using f As New Platinum.frmLocations
            Run(f, AddressOf f.Show)
            f.txtLocationName.Text = "North Clinic"
            f.txtAddressCity.Text = "Leeds"
            ' Any boxes the save shows are closed unread, so the Locations row checked below is
            ' the test's only evidence.
            Run(f, AddressOf f.btnUpdate.PerformClick)
        End Using
        Assert.Equal("Leeds", Scalar("SELECT City FROM Locations WHERE Name = 'North Clinic'"))
    End Sub

    <Fact>
    Public Sub SavingANewReferringProviderAddsItsRow()
        Using f As New Platinum.frmReferringProvider
            Run(f, AddressOf f.Show)
            ' The combo is filled by hand with an item of value 0 and empty text, and it is
            ' selected before the save.
            f.cboProviders.Items.Add(New Combo_Item(0, ""))
            f.cboProviders.SelectedIndex = 0
            ' The assertion shows the save splits the full name: "Kay" goes to the first name and
            ' "Mills" to the last.
            f.txtFullname.Text = "Kay Mills"
            Run(f, AddressOf f.Button3.PerformClick)
        End Using
        Assert.Equal("Mills", Scalar("SELECT ReferringProvLName FROM tblReferringProvider WHERE ReferringProvFName = 'Kay'"))
    End Sub

    <Fact>
    Public Sub SavingAnInsuranceCompanyNameUpdatesItsRow()
        ' SCOPE_IDENTITY gives the new InsID, which goes into the combo with the old name.
        Dim id As Integer = CInt(Scalar("INSERT INTO Insurance_Maintenance (Insurance_Company_Name) VALUES ('Old Name'); SELECT SCOPE_IDENTITY()"))
        Using f As New Platinum.frmInsuranceCompany
            Run(f, AddressOf f.Show)
            f.txtCompany.Items.Add(New Combo_Item(id, "Old Name"))
            f.txtCompany.SelectedIndex = 0
            ' The new name is typed into txtZIPCode and saved through sbtnCancel, and the
            ' assertion then reads it from Insurance_Company_Name.
            f.txtZIPCode.Text = "Acme Health"
            Run(f, AddressOf f.sbtnCancel.PerformClick)
        End Using
        Assert.Equal("Acme Health", Scalar("SELECT Insurance_Company_Name FROM Insurance_Maintenance WHERE InsID = " & id))
    End Sub
End Class
