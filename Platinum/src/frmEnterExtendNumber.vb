''' <summary>
''' Asks for the extension number when frmSplash starts an extension licence; nothing reads it.
''' </summary>
Public Class frmEnterExtendNumber

End Class
