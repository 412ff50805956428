''' <summary>
''' The win screen after boss 2: frmMessage6's banner, animation and back button with this boss.
''' </summary>
Public Class frmMessage3

End Class
