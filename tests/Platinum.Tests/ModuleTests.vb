Imports System.Windows.Forms
Imports A

' The rules of the shared modules that the jobs rest on: the update SQL and audit text of the
' edit forms, the encryption of stored settings and passwords, and the field checks.
Public Class ModuleTests

    ' One row of T (Id, Name, Notes) read as Al / Hi, then edited.
    Private Shared Function Edited(name As String, notes As Object) As DataSet
        Dim ds As New DataSet
        Dim t = ds.Tables.Add("T")
        t.Columns.Add("Id", GetType(Long)) : t.Columns.Add("Name") : t.Columns.Add("Notes")
        t.Rows.Add(7L, "Al", "Hi")
        ds.AcceptChanges()
        t.Rows(0)("Name") = name : t.Rows(0)("Notes") = notes
        Return ds
    End Function

    <Fact>
    Public Sub UpdateSqlSetsOnlyChangedColumnsAndGuardsTheirOldValues()
        Dim ds = Edited("O'Bo", "Hi")
        Assert.Equal("UPDATE T SET Name = 'O''Bo' WHERE Id = 7 AND Name = 'Al'", BuildConcurrentUpdateSql(ds, "T", "Id", 7))
        Assert.Equal("UPDATE T SET Name = 'O''Bo' WHERE Id = 7", BuildUpdateSql(ds, "T", "Id", 7))
    End Sub

    <Fact>
    Public Sub AuditTextListsEachChangeWithNullForEmpty()
        Dim ds = Edited("Bo", DBNull.Value)
        Assert.Equal("Name from 'Al'  to 'Bo" & vbNullChar & "Notes from 'Hi'  to 'NULL", CreateUpdateAudit(ds, "T", "Patient"))
    End Sub

    <Fact>
    Public Sub EncryptedSettingDecryptsBack()
        Dim cipher = Global.Platinum.clsSecurity.EncryptString("Server=127.0.0.1", gEncryptionKey)
        Assert.NotEqual("Server=127.0.0.1", cipher)
        Assert.Equal("Server=127.0.0.1", Global.Platinum.clsSecurity.DecryptString(cipher, gEncryptionKey))
    End Sub

    <Fact>
    Public Sub PhoneBoxTakesTenDigitsOrNothing()
        Dim box As New MaskedTextBox
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        f.Close()
                                    Next
                                End Sub
        box.Text = "0123456789"
        Assert.True(basic_Validate.check_Masked_Box_Is_Number(box, "Phone"))
        box.Text = ""
        Assert.True(basic_Validate.check_Masked_Box_Is_Number(box, "Phone"))
        closer.Start()
        box.Text = "012345678"
        Assert.False(basic_Validate.check_Masked_Box_Is_Number(box, "Phone"))
        closer.Stop()
    End Sub

End Class
