' Makes sure the temporary-files folder exists, creating it if it does not. It then deletes
' TEMP_FILES rows whose FILE_BASE_NAME matches a name built from the current date, hour and
' minute. The work runs through the shared gConnection, which this method opens and then closes.
Imports Platinum
Namespace Global.A
Module Text_File_Module

    Public Sub Delete_Temp_Files()
        Dim Base_Name As String = ""
        Dim item = Dir(Temporary_Files, vbDirectory)
        If item = "" Then MkDir(Temporary_Files)
        ' The parts are joined with no zero padding, so for example hour 9 and minute 5 contribute
        ' "95".
        Base_Name = "T" & Year(Today) & Month(Today) & Today.Day & Hour(Now) & Minute(Now) & "-"

        Try
            Using SQLCommand_Temp As New SqlClient.SqlCommand
                With SQLCommand_Temp
                    .CommandType = CommandType.Text
                    .CommandText = "DELETE FROM TEMP_FILES WHERE FILE_BASE_NAME = @File_Base_Name"
                    .Parameters.AddWithValue("@File_Base_Name", Base_Name)
                    .Connection = gConnection
                    gConnection.Open()
                    Dim Record_Count As String = CStr(.ExecuteScalar)
                End With
            End Using
        Catch ex As Exception
            MsgBox("Error accessing delete Temp Files record from Data.", MsgBoxStyle.OkOnly)
        End Try
        ' Sits outside the Try, so the close runs whether the delete succeeded or its error was
        ' caught.
        gConnection.Close()
    End Sub

End Module
End Namespace
