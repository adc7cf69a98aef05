Imports Platinum

Namespace Global.A
''' <summary>
''' The program's numbered string table (captions, messages, SQL) is not in the source, so the
''' look-up finds no entry and returns its number in brackets, "[n]": no text, but as many
''' different strings as the table has, so names and keys read from it stay apart.
''' </summary>
Public NotInheritable Class NumberedStrings
    ''' <summary>
    ''' The number goes straight into the text, so GetString(112) gives "[112]" and GetString(-5)
    ''' gives "[-5]"; equal numbers give equal strings, and different numbers never give the same
    ''' one.
    ''' </summary>
    Public Shared Function GetString(ByVal n As Integer) As String
        Return "[" & n & "]"
    End Function
End Class

' The other holders of the same numbered table forward to the one look-up above.
Public NotInheritable Class EncodedStrings
    ''' <summary>
    ''' GetText and GetString are one look-up under two names: GetText(7) and GetString(7) return
    ''' the same string.
    ''' </summary>
    Public Shared Function GetText(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
    Public Shared Function GetString(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

''' <summary>
''' Like every class below it, this is a second name for the same look-up; which class a caller goes
''' through makes no difference to the result.
''' </summary>
Public NotInheritable Class TextStore
    Public Shared Function GetText(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

Public NotInheritable Class StringResources
    Public Shared Function GetString(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

Public NotInheritable Class cCommonDesc
    Public Shared Function Words(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

Public NotInheritable Class myConsts
    Public Shared Function Statment(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

Public NotInheritable Class cSQLQueries
    Public Shared Function GetSQL(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

Public NotInheritable Class Language
    Public Shared Function GetString(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

Public NotInheritable Class cLanguage
    Public Shared Function ReturnString(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

Public NotInheritable Class modTranslator
    Public Shared Function Translate(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

Public NotInheritable Class localization
    Public Shared Function ReadXmlValue(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

Public NotInheritable Class clsMsg
    Public Shared Function GetGenericMsg(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

Public NotInheritable Class goCH
    Public Shared Function LoadSQLCodeFromLibrary(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
    ''' <summary>
    ''' The Ex39 form takes the same numbers as LoadSQLCodeFromLibrary and returns the same text for
    ''' each.
    ''' </summary>
    Public Shared Function LoadSQLCodeFromLibraryEx39(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

Public NotInheritable Class DataAccess
    Public Shared Function FetchUserData(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
End Class

''' <summary>
''' The unqualified forms of the same look-up.
''' </summary>
Module StringLookups
    ''' <summary>
    ''' Members of a Module can be called without the module name anywhere in namespace A, so these
    ''' serve the unqualified calls.
    ''' </summary>
    Public Function GetResourceString(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
    Public Function GetMessageString(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
    Public Function GetText(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
    Public Function GetSQL(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
    ''' <summary>
    ''' Rs is overloaded: called with a number it is this look-up; called with no argument it
    ''' returns a KeyedStrings for look-ups by name.
    ''' </summary>
    Public Function Rs(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
    Public Function GetSystemMessage(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
    Public Function LoadResString(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
    Public Function CustomText(ByVal n As Integer) As String
        Return NumberedStrings.GetString(n)
    End Function
    ' The keyed look-ups (rs.GetString("..."), GetLocalResourceObject("...")).
    Public Function Rs() As KeyedStrings
        ' KeyedStrings holds no state, so a new one on each call reads the same resources as any
        ' other.
        Return New KeyedStrings
    End Function
    ''' <summary>
    ''' Reads by key from the project's resources, not from the numbered table.
    ''' </summary>
    Public Function GetLocalResourceObject(ByVal key As String) As String
        Return New KeyedStrings().GetString(key)
    End Function
End Module

''' <summary>
''' The strings the code reads by key: the project's resources (A/Resources.resx).
''' </summary>
Public NotInheritable Class KeyedStrings
    ''' <summary>
    ''' ResourceManager.GetString looks the key up for the current UI culture and returns Nothing
    ''' when no resource has that name.
    ''' </summary>
    Public Function GetString(ByVal key As String) As String
        Return Global.A.Resources.ResourceManager.GetString(key)
    End Function
End Class

' The numbered strings frmMain reads as Literal.pN.
Public NotInheritable Class Literal
    ''' <summary>
    ''' Shared ReadOnly fields are set once, the first time Literal is used, and keep that text for
    ''' the rest of the run; p112, for example, holds "[112]".
    ''' </summary>
    Public Shared ReadOnly p112 As String = NumberedStrings.GetString(112)
    Public Shared ReadOnly p193 As String = NumberedStrings.GetString(193)
    Public Shared ReadOnly p206 As String = NumberedStrings.GetString(206)
    Public Shared ReadOnly p207 As String = NumberedStrings.GetString(207)
    Public Shared ReadOnly p253 As String = NumberedStrings.GetString(253)
    Public Shared ReadOnly p270 As String = NumberedStrings.GetString(270)
    Public Shared ReadOnly p271 As String = NumberedStrings.GetString(271)
    Public Shared ReadOnly p272 As String = NumberedStrings.GetString(272)
    Public Shared ReadOnly p273 As String = NumberedStrings.GetString(273)
    Public Shared ReadOnly p277 As String = NumberedStrings.GetString(277)
    Public Shared ReadOnly p278 As String = NumberedStrings.GetString(278)
    Public Shared ReadOnly p291 As String = NumberedStrings.GetString(291)
    Public Shared ReadOnly p293 As String = NumberedStrings.GetString(293)
    Public Shared ReadOnly p901 As String = NumberedStrings.GetString(901)
    Public Shared ReadOnly p902 As String = NumberedStrings.GetString(902)
End Class
End Namespace

Namespace Global.GlobalValueResources
''' <summary>
''' Sits outside namespace A and reaches the table through A.NumberedStrings, so
''' StringTable.GetString(n) and NumberedStrings.GetString(n) give the same string.
''' </summary>
Public NotInheritable Class StringTable
    Public Shared Function GetString(ByVal n As Integer) As String
        Return A.NumberedStrings.GetString(n)
    End Function
End Class
End Namespace
