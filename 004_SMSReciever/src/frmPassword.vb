''' <summary>
''' Asks for the user name and password; the caller compares them after the dialog closes with OK.
''' </summary>
Public Class frmPassword
End Class
