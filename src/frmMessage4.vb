''' <summary>
''' The win screen after boss 3: frmMessage6's banner, animation and back button with this boss.
''' </summary>
Public Class frmMessage4

End Class
