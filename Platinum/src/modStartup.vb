''' <summary>
''' Globals of the start-up: the program options clsProgramOptions loads, and what the database
''' set-up (frmFirstDatabaseConnection) and the login (frmLogin) share.
''' </summary>
Module modStartup

    ' Set by clsProgramOptions.GetProgramOptions.
    Public gUserFriendlyName As String = ""
    Public gDatabaseInterfaceOnly As Boolean
    Public gLunchSchedule As Boolean
    Public gLunchStartTime As DateTime
    Public gLunchEndTime As DateTime
    Public gEnableLocalRecodeWarnings As Boolean

    ' Set by clsSecurity.DecryptStringAC when the text does not decrypt.
    Public g_blnDecryptedStringHasInvalidCharactors As Boolean

    ' Provider signatures captured at login (frmLogin); nothing turns them on.
    Public EnableProviderSecureSignatures As Boolean

    ' The first-run set-up: its folder exists once the settings have been written.
    Public PlatinumConfigPath As String = "PlatinumConfig"
    ' The server login frmDatabaseServer keeps in that folder.
    Public strLoginFile As String = PlatinumConfigPath & "\Login_File.xml"
    Public PlatinumTitle As String = "Platinum"
    Public IsSQLLocal As Boolean

    ''' <summary>
    ''' Encrypts one setting the way GetConnectionString decrypts it.
    ''' </summary>
    Public Function PL_Encryption_String(ByVal sText As String) As String
        Return clsSecurity.EncryptString(sText, gEncryptionKey)
    End Function

End Module
