''' <summary>
''' Awards one-time achievements: each sub checks a picture box condition and its unset settings
''' flag, then sets the flag so later calls skip it and adds 10 points.
''' </summary>
Module mdlAchivments
    Public Sub achivments(ByVal object1 As PictureBox)
        ' Fires once the box's left edge reaches -50 or less.
        If (object1.Left <= -50 And My.Settings.achDisapear = False) Then
            My.Settings.achDisapear = True
            My.Settings.points += 10
            MsgBox("you got the ''where did you go?'' achivment!" & vbCrLf & "you earned 10 points!")
        End If
    End Sub

    Public Sub achivment2Obj(ByVal object1 As PictureBox, ByVal object2 As PictureBox)
        If (object1.Bounds.IntersectsWith(object2.Bounds) And My.Settings.achDisapear2 = False) Then
            My.Settings.achDisapear2 = True
            My.Settings.points += 10
            MsgBox("you got the ''destroy the exit'' achivment!" & vbCrLf & "you earned 10 points!")
        End If
    End Sub
End Module
