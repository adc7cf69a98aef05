' Form for adding, editing or deleting one legacy patient note. Whether lblNoteId still holds its
' placeholder text "NoteId" decides the path: a new note is added by patient id, while an existing
' one is updated or deleted by note id. Every database path uses the shared gConnection, opening
' it only if closed and closing it afterwards. Errors are sent to CreateErrorEMailMessage.
' Afterwards the form reloads frmNotesLegacy1's note list and closes, whether or not the database
' call succeeded.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository

Public Class frmNotesLegacyAdd

    ' "False" opens the note read-only as "View Note".
    Private EditMode As String = ""

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim cmd As SqlCommand
        Dim sqlStr As String
        Dim localNoteId As Integer
        Dim newNoteError As Integer
        Dim textToSave As String

        sqlStr = ""
        cmd = New SqlCommand(sqlStr, gConnection)
        localNoteId = 0
        newNoteError = 0

        ' The note is saved with leading and trailing whitespace removed.
        textToSave = "" & Trim(txtNote.Text)


        Try
            ' The label still showing its placeholder means no note has been saved yet.
            If lblNoteId.Text = "NoteId" Then
                ' New note
                sqlStr = "AddPatientsNotesLegacy"
                ' The label text is implicitly converted to Integer, so non-numeric text throws
                ' and is handled by the Catch below.
                newNoteError = lblPatientId.Text
                cmd.Parameters.AddWithValue("@PatientId", newNoteError)
                cmd.Parameters.AddWithValue("@Note", textToSave)
            Else
                ' Editing an existing note
                sqlStr = "UpdatePatientsNotesLegacy"
                localNoteId = lblNoteId.Text
                cmd.Parameters.AddWithValue("@NoteId", localNoteId)
                cmd.Parameters.AddWithValue("@Note", textToSave)
            End If

            cmd.CommandType = Data.CommandType.StoredProcedure
            cmd.CommandText = sqlStr

            ' A State of 0 is ConnectionState.Closed, so an already open connection is reused.
            If gConnection.State = 0 Then
                gConnection.Open()
            End If

            ' The procedure's returned value is ignored.
            cmd.ExecuteScalar()
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try

        frmNotesLegacy1.GetPatientNotesLegacy()

        Me.Close()

    End Sub

    Private Sub btnDeleteNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNote.Click
        Dim cmd As SqlCommand
        Dim sqlStr As String

        ' An unsaved note has nothing to delete, so the form stays open.
        If lblNoteId.Text = "NoteId" Then
            Exit Sub
        End If

        If MsgBox("Are you sure to want to delete this note?", MsgBoxStyle.YesNo, "Confirm") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Deletes the note from the list
        sqlStr = "DELETE from PatientsNotesLegacy where NoteId = " & CInt(lblNoteId.Text)
        ' CInt makes the id an integer before it is concatenated into the SQL text.
        cmd = New SqlCommand(sqlStr, gConnection)
        Try
            cmd.CommandType = Data.CommandType.Text
            cmd.CommandText = sqlStr
            If gConnection.State = 0 Then
                gConnection.Open()
            End If
            cmd.ExecuteScalar()
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try
        frmNotesLegacy1.GetPatientNotesLegacy()
        Me.Close()


    End Sub

    Private Sub frmNotesLegacyAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the exact string "False" changes the title; the default empty value keeps the
        ' designer's title.
        If EditMode = "False" Then
            Me.Text = "View Note"
        End If
    End Sub

End Class
