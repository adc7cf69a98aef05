' Loads five PDF text properties from SMT_PDF_PRINT_CONTROL into the form's text boxes and writes
' them back with one parameterized UPDATE. Reading and writing share the global gConnection,
' opening it only when closed and closing it afterwards. Errors go to CreateErrorEMailMessage. A
' failed read still returns its defaults, while a failed update leaves the form open and shows no
' confirmation.
Imports System.Data.SqlClient

Public Class frmPDFProperties

    Private Sub DisplayMessage(ByVal Message As String)
        ' Removing "&" lets mnemonic captions such as "&Update" appear as plain text.
        MsgBox(Message.Replace("&", ""), MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>
    ''' The stored PDF properties: author, creator, producer, title and subject, empty when not set.
    ''' </summary>
    Public Shared Function ReadPdfProperties() As String()
        ' Five empty defaults are returned unchanged when there is no row or the query fails.
        ' Their order matches the SELECT columns and the indices used in the Load handler.
        Dim values() As String = {"", "", "", "", ""}
        Dim cmd As New SqlCommand("SELECT PDF_Author, PDF_Creator, PDF_Producer, PDF_Title, PDF_Subject FROM SMT_PDF_PRINT_CONTROL", gConnection)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Using dr As SqlDataReader = cmd.ExecuteReader()
                ' Only the first row returned is used, so any further rows are ignored.
                If dr.Read() Then
                    For i As Integer = 0 To 4
                        ' A DBNull column gives an empty string through ToString.
                        values(i) = "" & dr.GetValue(i).ToString()
                    Next
                End If
            End Using
        Catch ex As Exception
            CreateErrorEMailMessage("ReadPdfProperties", ex.StackTrace, ex.Message, True, "")
        End Try
        ' This sits outside the Try, so the connection is closed after both success and failure.
        gConnection.Close()
        Return values
    End Function

    Private Sub frmPDFProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim values() As String = ReadPdfProperties()
        txtAuthor.Text = values(0)
        txtCreator.Text = values(1)
        txtProducer.Text = values(2)
        txtTitle.Text = values(3)
        txtSubject.Text = values(4)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim _Query As String = ""
        Dim _mySqlCommand As SqlCommand
        Try

            Dim p_Author As String = ("" & txtAuthor.Text)
            Dim p_Creator As String = ("" & txtCreator.Text)
            Dim p_Producer As String = ("" & txtProducer.Text)
            Dim p_Title As String = ("" & txtTitle.Text)
            Dim p_Subject As String = ("" & txtSubject.Text)

            ' Without a WHERE clause, every row in the table receives these values.
            _Query = "Update SMT_PDF_PRINT_CONTROL Set  PDF_Author = @P1 , PDF_Creator  = @P2 , PDF_Producer  = @P3 , PDF_Title  = @P4 , PDF_Subject  = @P5"
            _mySqlCommand = New SqlCommand(_Query, gConnection)
            _mySqlCommand.Parameters.AddWithValue("@P1", p_Author)
            _mySqlCommand.Parameters.AddWithValue("@P2", p_Creator)
            _mySqlCommand.Parameters.AddWithValue("@P3", p_Producer)
            _mySqlCommand.Parameters.AddWithValue("@P4", p_Title)
            _mySqlCommand.Parameters.AddWithValue("@P5", p_Subject)


            If gConnection.State = ConnectionState.Closed Then _mySqlCommand.Connection.Open()
            _mySqlCommand.ExecuteNonQuery()
            gConnection.Close()

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
            Exit Sub
        End Try
        ' This is reached only when the update succeeded, because the Catch exits the Sub first.
        DisplayMessage("&Update")
        Me.Close()
    End Sub



End Class
