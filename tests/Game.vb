<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the game's settings, answering its message boxes, and running a timer's
''' handler as the timer would.
''' </summary>
Module Game
    Public ReadOnly Property Settings As gravityBanana.My.MySettings
        Get
            Return gravityBanana.My.MySettings.Default
        End Get
    End Property

    ''' <summary>The game's default form instances, as its own code names them (fMap, lvl1, ...).</summary>
    Public ReadOnly Property Forms As gravityBanana.My.MyProject.MyForms
        Get
            Return gravityBanana.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Settings back at their defaults, help boxes off, every open form closed.</summary>
    Public Sub Fresh()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Settings.Reset()
        Settings.helpBoxes = False
    End Sub

    ''' <summary>
    ''' Runs action; every message box it opens is answered with reply. Returns how many there were.
    ''' </summary>
    Public Function Answering(reply As DialogResult, action As Action) As Integer
        Dim count As Integer = 0
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Modal AndAlso f.GetType().Name.Contains("MessageBox") Then
                                       count += 1
                                       f.DialogResult = reply
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return count
    End Function

    ''' <summary>Calls a form's private handler by name, as its control or timer would.</summary>
    Public Sub Raise(target As Object, handler As String)
        Dim t As Type = target.GetType()
        Do While t.GetMethod(handler, Flags) Is Nothing
            t = t.BaseType
        Loop
        t.GetMethod(handler, Flags).Invoke(target, New Object() {target, EventArgs.Empty})
    End Sub

    ''' <summary>Calls a form's private key handler by name, as a key press or release would.</summary>
    Public Sub Key(form As Form, handler As String, key As Keys)
        form.GetType().GetMethod(handler, Flags).Invoke(form, New Object() {form, New KeyEventArgs(key)})
    End Sub

    ''' <summary>Sets a form's private field, for a state that play would take long to reach.</summary>
    Public Sub SetField(target As Object, field As String, value As Object)
        target.GetType().GetField(field, Flags).SetValue(target, value)
    End Sub

    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.DeclaredOnly
End Module
