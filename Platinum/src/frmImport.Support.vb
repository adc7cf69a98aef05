Imports System.Data.SqlClient

''' <summary>
''' The field names, value formatting and messages the import calls and no file defined.
''' </summary>
Partial Public Class frmImport
    Inherits DevExpress.XtraEditors.XtraForm

    Private Const gsMsgRequiredField As String = "Drag a column onto the last and first name fields and choose how to import before saving."
    Private Const gsDataImported As String = "The patients were imported."
    Private Const gsUpdate As String = "Import"

    ''' <summary>
    ''' The Patient column an import field is written to: the columns the rest of the program reads,
    ''' in the order of the mapping grid's rows; fields with no such column keep their own.
    ''' </summary>
    Private Function gFunFieldName(ByVal strField As String) As String
        Select Case strField
            Case "Nombre1" : Return "LastName"
            Case "Nombre2" : Return "FirstName"
            Case "inicial" : Return "MiddleName"
            Case "email" : Return "Email"
            Case "telefono" : Return "HomePhone"
            Case "SSex" : Return "Gender"
            Case "sBirth" : Return "DateOfBirth"
            Case "sAddress1" : Return "Address1"
            Case "sAddress2" : Return "Address2"
            Case "sCity" : Return "City"
            Case "sState" : Return "State"
            Case "sZip" : Return "ZipCode"
        End Select
        Return strField
    End Function

    ''' <summary>The value as text cut to the given length; DBNull stays DBNull.</summary>
    Private Function gFunTruncate(ByVal value As Object, ByVal intLength As Integer) As Object
        If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
        Return Strings.Left(Trim(CStr(value)), intLength)
    End Function

    Private Function FormatText(ByVal mapping As Object, ByVal value As Object, ByVal intLength As Integer) As Object
        Return gFunTruncate(value, intLength)
    End Function

    ''' <summary>The trimmed text, or DBNull when the source cell is empty.</summary>
    Private Function FormatValue(ByVal mapping As Object, ByVal value As Object) As Object
        If value Is Nothing OrElse IsDBNull(value) OrElse Trim(CStr(value)) = "" Then Return DBNull.Value
        Return Trim(CStr(value))
    End Function

    ''' <summary>The name with each word capitalised.</summary>
    Private Function FormatName(ByVal mapping As Object, ByVal value As Object) As Object
        Dim text As Object = FormatValue(mapping, value)
        If IsDBNull(text) Then Return text
        Return StrConv(CStr(text), VbStrConv.ProperCase)
    End Function

    ''' <summary>
    ''' Removes the patients an earlier import added: they are the ones whose PatientMaster identifier
    ''' is "i" followed by their key.
    ''' </summary>
    Private Sub DeletePreviousRecords()
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim cmd As New SqlCommand("DELETE FROM Patient WHERE 'i' + CAST(PatientID AS varchar(100)) IN (SELECT [identifier] FROM PatientMaster); " &
                "DELETE FROM PatientMaster WHERE [identifier] LIKE 'i%'", gConnection)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

End Class
