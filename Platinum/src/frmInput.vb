''' <summary>
''' Asks for one line of text (a name, an address); the caller sets the caption and Label1, fills
''' txtInput beforehand and reads it after OK.
''' </summary>
Public Class frmInput
End Class
