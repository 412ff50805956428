''' <summary>
''' Acts as the level-select screen. Each button handler closes this window and then shows one
''' level, boss, minigame or extra-boss screen, while btnBack returns to fMenu and btnClose saves
''' settings and quits. Several handlers first show a hint in a modal MsgBox when the boolean
''' My.Settings.helpBoxes is set, so turning that setting off silences every hint except the one
''' from btnHelp. The form keeps no fields of its own; My.Settings is the only state it reads or
''' writes. mapUpdate runs when the form loads and again when it is first shown.
''' </summary>
Public Class fMap

    ''' <summary>
    ''' Sets the pattern most handlers follow: an optional hint, then Me.Close(), then Show() on the
    ''' chosen screen. MsgBox is modal, so the player must dismiss the hint before the map closes
    ''' and the level appears.
    ''' </summary>
    Private Sub btn1_Click(sender As System.Object, e As System.EventArgs) Handles btn1.Click
        ' The hint is gated only by helpBoxes and appears on every click while that setting is
        ' True. No flag records that it was already seen.
        If My.Settings.helpBoxes Then MsgBox("Use the arrow keys to move. Press space to shoot. Get to the portal to win." + vbNewLine + "For further instructions, press the 'instructions' button in the menu.")
        Me.Close()
        lvl1.Show()
    End Sub

    ''' <summary>
    ''' Has no hint, so this button always goes straight from the map to lvl2 with no dialog in
    ''' between.
    ''' </summary>
    Private Sub btn2_Click(sender As System.Object, e As System.EventArgs) Handles btn2.Click
        Me.Close()
        lvl2.Show()
    End Sub

    Private Sub btn3_Click(sender As System.Object, e As System.EventArgs) Handles btn3.Click
        Me.Close()
        lvl3.Show()
    End Sub

    Private Sub btn4_Click(sender As System.Object, e As System.EventArgs) Handles btn4.Click
        ' Shows a hint for this level and is gated by the same helpBoxes flag as the first level's
        ' hint.
        If My.Settings.helpBoxes Then MsgBox("In levels with the seed icon, you can shoot seeds bought in the upgrade shop with W.")
        Me.Close()
        lvl4.Show()
    End Sub

    Private Sub btn5_Click(sender As System.Object, e As System.EventArgs) Handles btn5.Click
        Me.Close()
        lvl5Boss1.Show()
    End Sub

    Private Sub btnMG1_Click(sender As System.Object, e As System.EventArgs) Handles btnMG1.Click
        ' Minigame buttons use the same close-then-show order as the numbered levels. They differ
        ' only in which screen is opened.
        If My.Settings.helpBoxes Then MsgBox("In this minigame, you can't stop running and have to survive as much time as you can.")
        Me.Close()
        lvlMG1part1.Show()
    End Sub

    ''' <summary>
    ''' Quits the whole program from the map, rather than returning to fMenu as btnBack does.
    ''' </summary>
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' End stops the process at once and skips the normal application shutdown. This explicit
        ' Save is what persists any changed settings, including helpBoxes.
        My.Settings.Save()
        End
    End Sub

    ''' <summary>
    ''' Handles both Load and Shown, so mapUpdate is called twice when this form is first displayed.
    ''' Any change to mapUpdate must give the same result when it is repeated.
    ''' </summary>
    Private Sub fMap_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load, Me.Shown
        mapUpdate()
    End Sub

    Private Sub btn6_Click(sender As System.Object, e As System.EventArgs) Handles btn6.Click
        Me.Close()
        lvl6.Show()
    End Sub

    Private Sub btn7_Click(sender As System.Object, e As System.EventArgs) Handles btn7.Click
        Me.Close()
        lvl7.Show()
    End Sub

    Private Sub btn8_Click(sender As System.Object, e As System.EventArgs) Handles btn8.Click
        Me.Close()
        lvl8.Show()
    End Sub

    Private Sub btn9_Click(sender As System.Object, e As System.EventArgs) Handles btn9.Click
        Me.Close()
        lvl9.Show()
    End Sub

    Private Sub btn10_Click(sender As System.Object, e As System.EventArgs) Handles btn10.Click
        Me.Close()
        lvl10Boss2.Show()
    End Sub

    Private Sub btnMG2_Click(sender As System.Object, e As System.EventArgs) Handles btnMG2.Click
        ' Opens the two-player minigame. The hint gives the second player's keys, and the map does
        ' nothing else to set that player up.
        If My.Settings.helpBoxes Then MsgBox("In this minigame, you need to defeat your friend. Friend controls: WASD to move, Q to shoot.")
        Me.Close()
        lvlMG2.Show()
    End Sub

    Private Sub btn11_Click(sender As System.Object, e As System.EventArgs) Handles btn11.Click
        Me.Close()
        lvl11.Show()
    End Sub

    Private Sub btn12_Click(sender As System.Object, e As System.EventArgs) Handles btn12.Click
        Me.Close()
        lvl12.Show()
    End Sub

    Private Sub btn13_Click(sender As System.Object, e As System.EventArgs) Handles btn13.Click
        Me.Close()
        lvl13.Show()
    End Sub

    Private Sub btn14_Click(sender As System.Object, e As System.EventArgs) Handles btn14.Click
        Me.Close()
        lvl14.Show()
    End Sub

    Private Sub btn15_Click(sender As System.Object, e As System.EventArgs) Handles btn15.Click
        Me.Close()
        lvl15Boss3.Show()
    End Sub

    Private Sub btnMG3_Click(sender As System.Object, e As System.EventArgs) Handles btnMG3.Click
        If My.Settings.helpBoxes Then MsgBox("In this minigame, you need to kill as much pickles as you can before they touch the wall or you.")
        Me.Close()
        lvlMG3.Show()
    End Sub

    ''' <summary>
    ''' Returns to the menu with the same close-then-show order, and shows no message.
    ''' </summary>
    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs) Handles btnBack.Click
        Me.Close()
        fMenu.Show()
    End Sub

    Private Sub btn16_Click(sender As System.Object, e As System.EventArgs) Handles btn16.Click
        Me.Close()
        lvl16.Show()
    End Sub

    Private Sub btn17_Click(sender As System.Object, e As System.EventArgs) Handles btn17.Click
        Me.Close()
        lvl17.Show()
    End Sub

    Private Sub btn18_Click(sender As System.Object, e As System.EventArgs) Handles btn18.Click
        Me.Close()
        lvl18.Show()
    End Sub

    Private Sub btn19_Click(sender As System.Object, e As System.EventArgs) Handles btn19.Click
        If My.Settings.helpBoxes Then MsgBox("To show the exit, you must shoot the Spike Button.")
        Me.Close()
        lvl19.Show()
    End Sub

    Private Sub btn20_Click(sender As System.Object, e As System.EventArgs) Handles btn20.Click
        Me.Close()
        lvl20Boss4.Show()
    End Sub

    ''' <summary>
    ''' This button's name does not follow the MG numbering, but it opens lvlMG4, which fits between
    ''' btnMG3 and btnMG5.
    ''' </summary>
    Private Sub btnCoOp_Click(sender As System.Object, e As System.EventArgs) Handles btnCoOp.Click
        If My.Settings.helpBoxes Then MsgBox("In this minigame, you and your friend need to shoot the Apple Boss as much as you can before one of you dies. Friend controls: WASD to move, Q to shoot.")
        Me.Close()
        lvlMG4.Show()
    End Sub

    Private Sub btn21_Click(sender As System.Object, e As System.EventArgs) Handles btn21.Click
        Me.Close()
        lvl21.Show()
    End Sub

    Private Sub btn22_Click(sender As System.Object, e As System.EventArgs) Handles btn22.Click
        Me.Close()
        lvl22.Show()
    End Sub

    Private Sub btn23_Click(sender As System.Object, e As System.EventArgs) Handles btn23.Click
        If My.Settings.helpBoxes Then MsgBox("The freezer will make you slower. Touch it to disable it.")
        Me.Close()
        lvl23.Show()
    End Sub

    Private Sub btn24_Click(sender As System.Object, e As System.EventArgs) Handles btn24.Click
        Me.Close()
        lvl24.Show()
    End Sub

    Private Sub btn25_Click(sender As System.Object, e As System.EventArgs) Handles btn25.Click
        Me.Close()
        lvl25Boss5.Show()
    End Sub

    Private Sub btnMG5_Click(sender As System.Object, e As System.EventArgs) Handles btnMG5.Click
        ' The whole hint is one string, so it stays in one modal dialog however long it is.
        If My.Settings.helpBoxes Then MsgBox("In this minigame, you have to kill as much pickles as you can, but you have 10 seconds to kill each one. Also, sometimes  powerups will appear, but beware: they effect both you and the pickle.")
        Me.Close()
        lvlMG5.Show()
    End Sub

    ''' <summary>
    ''' The extra-boss buttons each show their own helpBoxes-gated hint before opening the matching
    ''' lvlExtraBoss screen.
    ''' </summary>
    Private Sub btnExtra1_Click(sender As System.Object, e As System.EventArgs) Handles btnExtra1.Click
        If My.Settings.helpBoxes Then MsgBox("In this extra boss, the walls go deeper into acid each time you change gravity.")
        Me.Close()
        lvlExtraBoss1.Show()
    End Sub

    Private Sub btnExtra2_Click(sender As System.Object, e As System.EventArgs) Handles btnExtra2.Click
        If My.Settings.helpBoxes Then MsgBox("In this extra boss, there is a big spike in the center of the screen.")
        Me.Close()
        lvlExtraBoss2.Show()
    End Sub

    Private Sub btnExtra3_Click(sender As System.Object, e As System.EventArgs) Handles btnExtra3.Click
        If My.Settings.helpBoxes Then MsgBox("In this extra boss, an energy ball will also try to kill you.")
        Me.Close()
        lvlExtraBoss3.Show()
    End Sub

    Private Sub btnExtra4_Click(sender As System.Object, e As System.EventArgs) Handles btnExtra4.Click
        If My.Settings.helpBoxes Then MsgBox("In this extra boss, the boss has an additional attack on phases 1 and 2.")
        Me.Close()
        lvlExtraBoss4.Show()
    End Sub

    Private Sub btnExtra5_Click(sender As System.Object, e As System.EventArgs) Handles btnExtra5.Click
        ' The last extra-boss hint. It follows the same gating and close-then-show order as
        ' btnExtra1 to btnExtra4.
        If My.Settings.helpBoxes Then MsgBox("In this extra boss, the screen flashes and the spike moves.")
        Me.Close()
        lvlExtraBoss5.Show()
    End Sub

    ''' <summary>
    ''' Unlike the other buttons, this one neither closes the map nor opens another screen.
    ''' </summary>
    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        ' Not gated by helpBoxes, so this explanation shows on every click even when all other
        ' hints are turned off.
        MsgBox("Extra bosses are regular bosses remade to be harder.")
    End Sub
End Class
