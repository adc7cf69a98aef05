Imports System.IO
Imports A.Basic_Validation_Module

' Patient notes through frmNotesBasic on the SQL Server stand-in: the note is an RTF file in the patient's folder.
Public Class NotesJobTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    <Fact>
    Public Sub NoteIsSavedInThePatientsFolderAndLoadedBack()
        Dim folder = Path.Combine(Path.GetTempPath(), "notes-" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(folder & "7")
        Sql("UPDATE tblProgramOptions SET NotesPath = @p0", folder)
        Dim f As New Platinum.frmNotesBasic
        Answered(Sub() f.Show())
        ' The patient list's look-up is hidden: the two patients are put in as it would.
        f.cboPatients.Items.AddRange({New Combo_Item(7, "Rowe, Ann"), New Combo_Item(8, "Lee, Bo")})
        ' No note yet: a new one with the patient's header, whose name is read through hidden SQL (its error box alone).
        Assert.Equal({"Platinum Error"}, Answered(Sub() f.cboPatients.SelectedIndex = 0))
        f.RichEditControl1.Text = "Allergic to penicillin"
        Assert.Contains("Note Saved.", Answered(Sub() f.btnSave.PerformClick()))
        Assert.True(File.Exists(folder & "7/7PatientNote.rtf"))

        Answered(Sub() f.cboPatients.SelectedIndex = 1)
        Assert.Equal("", f.RichEditControl1.Text)
        Answered(Sub() f.cboPatients.SelectedIndex = 0)
        Assert.Equal("Allergic to penicillin", f.RichEditControl1.Text.Trim())
        Answered(Sub() f.cboPatients.SelectedIndex = 1) ' a loaded note does not hold the next pick back
        Assert.Equal("", f.RichEditControl1.Text)
        f.Close()
        Directory.Delete(folder, True)
    End Sub
End Class
