Imports System.Data.SqlClient
Imports System.Windows.Forms

' What the job tests share: the stand-in's database, and the program's modal message boxes answered.
Friend Module JobHelpers

    Private mCs As String

    ' Points the program's shared connection at the stand-in of the test class.
    Sub UseDatabase(fixture As SqlServerFixture)
        mCs = fixture.ConnectionString
        A.modGeneral.gConnection = New SqlConnection(mCs)
        A.modGeneral.gUserName = "Admin"
    End Sub

    ' Runs one batch with the values as @p0, @p1, ... and returns its first value.
    Function Sql(text As String, ParamArray values() As Object) As Object
        Using cn As New SqlConnection(mCs)
            cn.Open()
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Runs the step; every modal window it opens is answered with the button of that text, or closed. Returns their captions.
    Function Answered(stepToRun As Action, Optional answer As String = "") As List(Of String)
        Dim captions As New List(Of String)
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                        captions.Add(f.Text)
                                        Dim b = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = answer)
                                        If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                    Next
                                End Sub
        closer.Start()
        stepToRun()
        closer.Stop()
        Return captions
    End Function
End Module
