''' <summary>
''' The win screen after boss 1: frmMessage6's banner, animation and back button with this boss.
''' </summary>
Public Class frmMessage2

End Class
