''' <summary>
''' Declares the splash form type; this declaration adds no members or handlers.
''' </summary>
Public Class frmSplash

End Class
