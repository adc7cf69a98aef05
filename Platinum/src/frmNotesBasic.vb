' Lets a user pick a patient, view that patient's RTF note in the rich edit control and save it
' back to disk, recording the saved path in the database. Choosing a patient runs LoadNoteRTF,
' which reads the notes root from program options and loads "<root><id>\<id>PatientNote.rtf". If
' that file is missing, it starts a blank note with the patient's name in the page header. The
' isFormLoading and hasFormChanged flags together keep the load itself from counting as an unsaved
' edit. Every query shares gConnection, opening it when closed and closing it afterwards.
Imports System.Data.SqlClient
Imports DevExpress.XtraRichEdit
Imports System.IO
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraRichEdit.API.Native

Partial Public Class frmNotesBasic
    Inherits Global.DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Cleared and refilled from the entries in lstNotes each time the spell check button is
    ''' clicked.
    ''' </summary>
    Dim customDictionary As New SpellCheckerCustomDictionary
    ''' <summary>
    ''' Notes root from program options. It is set only in LoadNoteRTF, so the save path depends on
    ''' a patient having been loaded first.
    ''' </summary>
    Dim strNotesDirectory As String
    ''' <summary>
    ''' Set by user edits to the note, and cleared after a load or a save.
    ''' </summary>
    Dim hasFormChanged As Boolean
    ''' <summary>
    ''' Set just before a note is loaded. While set, the next content change is not counted as an
    ''' edit and patient selection changes are ignored.
    ''' </summary>
    Dim isFormLoading As Boolean

    Friend WithEvents SpellChecker1 As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents lstNotes As System.Windows.Forms.ListBox
    Friend WithEvents cboPatients As System.Windows.Forms.ComboBox
    Friend WithEvents cboOrders As System.Windows.Forms.ComboBox


#Region "Properties and Functions"

    ''' <summary>
    ''' The list is filled once per form load. FillNotesComboBoxBasic appends without clearing, so a
    ''' second call would duplicate its entries.
    ''' </summary>
    Private Sub frmNotesBasic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillNotesComboBoxBasic()
    End Sub

    ''' <summary>A patient's notes folder under the notes directory, e.g. "42\" for patient 42.</summary>
    Private Function GetPatientFolder(ByVal intPatientId As Integer) As String
        Return intPatientId & "\"
    End Function

    Private Sub SavePatientNoteBasic(ByVal strFilename As String)

        Try

            Dim strSQL As String = cSQLQueries.GetSQL(1006)
            Dim command As SqlCommand = New SqlCommand(strSQL, gConnection)
            Dim param1 As SqlParameter = command.Parameters.AddWithValue("@file_name", strFilename)

            If gConnection.State = ConnectionState.Closed Then
                command.Connection.Open()
            End If

            command.ExecuteNonQuery()
            gConnection.Close()

        Catch ex As Exception

            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try

    End Sub

    ''' <summary>
    ''' Adds column 1 of every row from stored procedure 1005 to lstNotes and skips nulls. The
    ''' connection is closed after the Try whether or not the read succeeded.
    ''' </summary>
    Private Sub FillNotesComboBoxBasic()

        Dim command As SqlCommand
        Dim dr As SqlDataReader
        Dim strName As String
        Dim strSQL As String = cSQLQueries.GetSQL(1005)
        command = New SqlCommand(strSQL, gConnection)

        Try

            command.CommandType = CommandType.StoredProcedure

            If gConnection.State = ConnectionState.Closed Then
                command.Connection.Open()
            End If

            dr = command.ExecuteReader()

            With lstNotes

                While dr.Read()

                    If Not dr.IsDBNull(1) Then
                        strName = "" & dr.GetString(1)
                        lstNotes.Items.Add(strName)
                    End If

                End While

                dr.Close()
            End With

        Catch ex As Exception

            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try

        command = Nothing

        gConnection.Close()

    End Sub

    ''' <summary>
    ''' The dictionary is rebuilt from the current list each time, so names added to lstNotes after
    ''' load are included in the next check.
    ''' </summary>
    Private Sub btnSpellCheck_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSpellCheck.ItemClick

        customDictionary.Clear()
        customDictionary.AddWords(lstNotes.Items)
        SpellChecker1.Check(RichEditControl1)

    End Sub

    Private Sub btnSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick

        If Not cboPatients.Text = "" Then
            Try

                Dim intPat As Integer
                intPat = CType(cboPatients.SelectedItem, Combo_Item).Item_Value
                ' Example: with a notes root of "D:\Notes\" and patient 42, the path is
                ' "D:\Notes\42\42PatientNote.rtf".
                Dim strSaveString As String = strNotesDirectory & GetPatientFolder(intPat) & intPat & "PatientNote.rtf"
                RichEditControl1.SaveDocument(strSaveString, DocumentFormat.Rtf)
                SavePatientNoteBasic(strSaveString)
                ' Cleared only after both the file write and the database step have been
                ' attempted. A failed SaveDocument jumps to the Catch and leaves the flag set.
                hasFormChanged = False
                Dim answer As MsgBoxResult = MsgBox("Note has been saved.", MsgBoxStyle.Information, "Note Saved.")

            Catch ex As Exception
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

            End Try
        End If

    End Sub

    Public Sub FillPatientComboBoxNotes(ByVal All As Boolean, ByVal intPatientId As Integer)
        Dim strSQL As String = cSQLQueries.GetSQL(1008)
        Dim id As Long = 0
        Dim dr As SqlDataReader
        Dim PatientName As String = ""
        Try
            cboPatients.Items.Clear()
            cboOrders.Items.Clear()
            Dim comm As SqlCommand = New SqlCommand(strSQL, gConnection)
            If Not All Then
                Dim param As SqlParameter = comm.Parameters.AddWithValue("@ClinicianID", intPatientId)
            End If
            comm.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then
                comm.Connection.Open()
            End If

            dr = comm.ExecuteReader()
            Dim strLastName As String = ""
            cboPatients.Items.Add(New Combo_Item(id, strLastName))
            While dr.Read
                If Not dr.IsDBNull(1) Then
                    strLastName = "" & dr.GetString(1)
                    ' Pads the name to 25 characters so that column 2 lines up across entries.
                    ' Longer names are not cut, which pushes column 2 to the right.
                    strLastName = strLastName.PadRight(25)
                    If Not dr.IsDBNull(2) AndAlso dr.GetString(2).Length >= 10 Then
                        ' Column 2 is shown only when it holds at least 10 characters. Example:
                        ' "0123456789" shows as "012-345-6789".
                        strLastName = strLastName & dr.GetString(2).Substring(0, 3) & "-" & dr.GetString(2).Substring(3, 3) & "-" & dr.GetString(2).Substring(6, 4)
                    End If
                End If


                ' Column 0 must convert to Long. A row that fails the conversion raises an error,
                ' and the list ends partly filled.
                id = CLng(dr.GetValue(0))
                cboPatients.Items.Add(New Combo_Item(id, strLastName))
                cboOrders.Items.Add(id)
            End While


            dr.Close()
            comm = Nothing
            gConnection.Close()

        Catch ex As Exception

            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try

    End Sub

    Private Sub rtfText_ContentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichEditControl1.ContentChanged
        If Not isFormLoading Then
            hasFormChanged = True

        End If
        ' The flag covers only the first content change of a load (LoadNoteRTF clears it again at
        ' its end), so that change is not counted as an edit, and later typing is.
        isFormLoading = False

    End Sub

    ''' <summary>
    ''' Raising isFormLoading before the load means the ContentChanged event fired by clearing or
    ''' loading the document does not mark the note as edited. The editor is enabled even when
    ''' LoadNoteRTF returns early.
    ''' </summary>
    Private Sub cboPatients_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPatients.SelectedIndexChanged

        If Not isFormLoading Then
            If Not cboPatients.Text = "" Then

                isFormLoading = True
                LoadNoteRTF()
                RichEditControl1.Enabled = True
                hasFormChanged = False
            End If
        End If

    End Sub

    Private Sub LoadNoteRTF()

        Try

            Dim strClinicPath As String
            Dim prog As New clsProgramOptions
            prog.GetProgramOptions()
            strClinicPath = prog.NotesPath
            strNotesDirectory = strClinicPath

            ' Returns before the editor is cleared or the cursor changed, so whatever the editor
            ' showed before stays on screen.
            If strClinicPath = "" Then

                Dim strMessage As String = "No Notes directory has been configured in Program Options"
                Dim answer As MsgBoxResult = MsgBox(strMessage)
                Exit Sub

            End If

            Me.Cursor = Cursors.WaitCursor
            With Me.RichEditControl1
                .ResetText()
            End With

            Dim intpatID As Integer
            intpatID = CType(cboPatients.SelectedItem, Combo_Item).Item_Value
            Dim strPatientNoteFolder As String
            strPatientNoteFolder = strClinicPath & GetPatientFolder(intpatID)

            ' Exit Sub skips the cursor reset at the end, so it is restored here. The editor is
            ' left empty with no header.
            If Directory.Exists(strPatientNoteFolder) = False Then
                Me.Cursor = Cursors.Default
                Exit Sub 'Added to prevent an error on patient folders that dont exist.
            End If

            Dim strFilePath As String
            strFilePath = strClinicPath & (GetPatientFolder(intpatID)) & intpatID & "PatientNote.rtf"

            ' A missing file starts a new note. The patient's name from GetPatientName goes into
            ' the primary page header, and the whole header range is set to Arial 14, black,
            ' single underline. Nothing is written to disk until the user saves.
            If IO.File.Exists(strFilePath) = False Then
                Dim doc As Document = RichEditControl1.Document
                Dim sectionPage As Section = doc.Sections(0)
                Dim subDoc As SubDocument = sectionPage.BeginUpdateHeader(HeaderFooterType.Primary)
                subDoc.InsertText(subDoc.CreatePosition(0), GetPatientName(intpatID))
                Dim range As DocumentRange = subDoc.Range
                Dim characterProperties1 As CharacterProperties = subDoc.BeginUpdateCharacters(range)
                characterProperties1.FontName = "Arial"
                characterProperties1.FontSize = 14
                characterProperties1.ForeColor = Color.Black
                characterProperties1.Underline = UnderlineType.Single
                characterProperties1.UnderlineColor = Color.Black
                subDoc.EndUpdateCharacters(characterProperties1)
                sectionPage.EndUpdateHeader(subDoc)

            Else
                RichEditControl1.LoadDocument(strFilePath, DocumentFormat.Rtf)
            End If

            ' Both flags are cleared after loading, so only later typing sets hasFormChanged.
            isFormLoading = False
            hasFormChanged = False

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' Repeated after the Try so that it also runs after an error is reported.
        hasFormChanged = False
        Me.Cursor = Cursors.Default

    End Sub

    Public Function GetPatientName(ByVal intPatientId As Integer) As String

        Dim command As SqlCommand
        Dim dr As SqlDataReader
        Dim strSQL As String
        Dim PatientName As String

        Try

            strSQL = cSQLQueries.GetSQL(1008)
            command = New SqlCommand(strSQL, gConnection)
            Dim param As SqlParameter = command.Parameters.AddWithValue("@ClinicianID", intPatientId)
            command.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then
                command.Connection.Open()
            End If

            dr = command.ExecuteReader()
            PatientName = ""
            If dr.Read Then
                If Not dr.IsDBNull(1) Then
                    PatientName = "" & dr.GetString(1)
                End If
            End If
            dr.Close()
            command = Nothing
            gConnection.Close()

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

            gConnection.Close()
            PatientName = ""

        End Try

        Return PatientName

    End Function

#End Region

End Class
