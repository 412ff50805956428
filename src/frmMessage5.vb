''' <summary>
''' The win screen after boss 4: frmMessage6's banner, animation and back button with this boss.
''' </summary>
Public Class frmMessage5

End Class
