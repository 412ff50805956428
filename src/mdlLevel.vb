''' <summary>
''' Keeps the highest level reached in settings, since update never lowers it, and mapUpdate reveals
''' map buttons btn1 up to that level plus extra controls at fixed thresholds.
''' </summary>
Module mdlLevel
    Public Sub update(ByVal correntLevel As Integer)
        If (My.Settings.level < correntLevel) Then
            My.Settings.level = correntLevel
        End If
    End Sub

    Public Sub mapUpdate()
        Dim btns() As Control
        Dim maxPos As Integer = My.Settings.level

        For i As Integer = 1 To maxPos Step 1
            btns = fMap.Controls.Find("btn" & i, True)

            If (btns.Count = 1) Then
                btns(0).Visible = True
            End If

            ' For example, stored level 12 shows btn1 to btn12 and btnMG1 but not btnMG3.
            If (i = 10) Then
                fMap.btnMG1.Visible = True
            End If

            If (i = 15) Then
                fMap.btnMG3.Visible = True
            End If

            If (i = 25) Then
                fMap.btnMG5.Visible = True
            End If

            If (i = 26) Then
                fMap.grbExtraBosses.Visible = True
            End If
        Next
    End Sub
End Module
