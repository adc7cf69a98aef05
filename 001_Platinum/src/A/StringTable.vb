Imports Platinum

Namespace Global.A
''' <summary>
''' The program's numbered string table (captions, messages, SQL) is not in the source, so the
''' look-up finds no entry and returns an empty string for every number.
''' </summary>
Public NotInheritable Class cd671dbd84d95aafa0006cf54b7f6c778
    Public Shared Function c493182bd664b80d52e6bd152a35f9b22(ByVal n As Integer) As String
        Return String.Empty
    End Function
End Class

' The other holders of the same numbered table forward to the one look-up above.
Public NotInheritable Class EncodedStrings
    Public Shared Function GetText(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
    Public Shared Function GetString(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class TextStore
    Public Shared Function GetText(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class StringResources
    Public Shared Function GetString(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class cCommonDesc
    Public Shared Function Words(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class myConsts
    Public Shared Function Statment(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class cSQLQueries
    Public Shared Function GetSQL(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class Language
    Public Shared Function GetString(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class cLanguage
    Public Shared Function ReturnString(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class modTranslator
    Public Shared Function Translate(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class localization
    Public Shared Function ReadXmlValue(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class clsMsg
    Public Shared Function GetGenericMsg(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class goCH
    Public Shared Function LoadSQLCodeFromLibrary(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
    Public Shared Function LoadSQLCodeFromLibraryEx39(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

Public NotInheritable Class DataAccess
    Public Shared Function FetchUserData(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class

''' <summary>
''' The unqualified forms of the same look-up.
''' </summary>
Module StringLookups
    Public Function GetResourceString(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
    Public Function GetMessageString(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
    Public Function GetText(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
    Public Function GetSQL(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
    Public Function Rs(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
    Public Function GetSystemMessage(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
    Public Function LoadResString(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
    Public Function CustomText(ByVal n As Integer) As String
        Return cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Module
End Namespace

Namespace Global.GlobalValueResources
Public NotInheritable Class StringTable
    Public Shared Function GetString(ByVal n As Integer) As String
        Return A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(n)
    End Function
End Class
End Namespace
