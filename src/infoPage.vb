''' <summary>
''' A form that works as a reference gallery of game objects. Each object button's Click handler
''' loads that object's image from the project resources into picPicture and writes its name and a
''' short description into lblName and lblDescription. Because every such handler overwrites all
''' three controls, the panel always shows the last button clicked, and no other state is kept. Back
''' hides the form and shows fMenu. Close saves the user settings and ends the application, and
''' closing the window directly also saves settings.
''' </summary>
Public Class infoPage
    ''' <summary>
    ''' Every entry handler writes the same three controls in the same order, so the panel needs no
    ''' clearing between clicks. A new entry needs a button, a handler wired with Handles, and an
    ''' image resource with the exact name used, since My.Resources exposes one generated property
    ''' per resource and a misspelled name fails to compile.
    ''' </summary>
    Private Sub btnPickle_Click(sender As System.Object, e As System.EventArgs) Handles btnPickle.Click
        picPicture.Image = My.Resources.pickle_moveLeftDown
        lblName.Text = "Pickle"
        lblDescription.Text = "Just a regular pickle that moves left and right, but his touch is deadly."
    End Sub

    Private Sub btnThrowingPickle_Click(sender As System.Object, e As System.EventArgs) Handles btnThrowingPickle.Click
        picPicture.Image = My.Resources.pickThrowAplStandDownLeft
        lblName.Text = "Throwing Pickle"
        lblDescription.Text = "A pickle that throws at you dangerous apples."
    End Sub

    Private Sub btnGravityPickle_Click(sender As System.Object, e As System.EventArgs) Handles btnGravityPickle.Click
        picPicture.Image = My.Resources.pickChangeGravity
        lblName.Text = "Gravity Pickle"
        lblDescription.Text = "Strange pickle that only goes up and down, but can kill with a touch."
    End Sub

    Private Sub btnDoublePickle_Click(sender As System.Object, e As System.EventArgs) Handles btnDoublePickle.Click
        picPicture.Image = My.Resources.pickBoss1RightHalf2
        lblName.Text = "Double Pickle"
        lblDescription.Text = "One of the strongest pickles that shoots in both directions, moves left and right, has more health than most of the pickles and is immune to seeds."
    End Sub

    ''' <summary>
    ''' Settings are written here only when the window itself is closed. The Back button never
    ''' reaches this handler because it hides the form instead of closing it.
    ''' </summary>
    Private Sub infoPage_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        My.Settings.Save()
    End Sub

    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs) Handles btnBack.Click
        ' Hiding instead of closing keeps this instance alive with its last selected entry intact,
        ' so coming back to it shows the same picture and text as before.
        Me.Hide()
        fMenu.Show()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' End stops the process at once without raising FormClosed, so the handler above never
        ' runs on this path. This explicit Save is therefore the only place settings are persisted
        ' when Close is used.
        My.Settings.Save()
        End
    End Sub

    Private Sub btnShieldGravityPickle_Click(sender As System.Object, e As System.EventArgs) Handles btnShieldGravityPickle.Click
        picPicture.Image = My.Resources.pickChangeGravityShield
        ' The label text differs from the button's name: lblName shows "Holo-Shield Pickle", which
        ' is the name the Elite Shooter description uses when it refers to this entry.
        lblName.Text = "Holo-Shield Pickle"
        lblDescription.Text = "A Gravity Pickle that has an invincible holographic shield."
    End Sub

    Private Sub btnWall_Click(sender As System.Object, e As System.EventArgs) Handles btnWall.Click
        picPicture.Image = My.Resources.GBZWallDown
        lblName.Text = "Wall"
        lblDescription.Text = "Just a regular wall."
    End Sub

    Private Sub btnSpike_Click(sender As System.Object, e As System.EventArgs) Handles btnSpike.Click
        picPicture.Image = My.Resources.GBZSpikeDown
        lblName.Text = "Spike"
        lblDescription.Text = "A group of spikes that can kill in contact."
    End Sub

    Private Sub btnPickleWall_Click(sender As System.Object, e As System.EventArgs) Handles btnPickleWall.Click
        picPicture.Image = My.Resources.pickWall
        lblName.Text = "Pickle Wall"
        lblDescription.Text = "A special wall that only pickles can stand on."
    End Sub

    Private Sub btnShield_Click(sender As System.Object, e As System.EventArgs) Handles btnShield.Click
        picPicture.Image = My.Resources.pickWoodShield
        lblName.Text = "Shield"
        lblDescription.Text = "A piece of wood that can block one pepper."
    End Sub

    Private Sub btnBananaKiller_Click(sender As System.Object, e As System.EventArgs) Handles btnBananaKiller.Click
        picPicture.Image = My.Resources.pickBananaKillerMovingLeftDown
        lblName.Text = "Banana Kiler"
        lblDescription.Text = "Armed with thick armor, anti-banana drills, basic built-in Gravity Changer and speed boosters, Banana Killer is the ultimate hunter."
    End Sub

    Private Sub btnWizardApprentice_Click(sender As System.Object, e As System.EventArgs) Handles btnWizardApprentice.Click
        picPicture.Image = My.Resources.pickApprentice
        lblName.Text = "Wizard Apprentice"
        lblDescription.Text = "Wizard Apprentice learned how to create deadly energy balls and now can control them with his mind."
    End Sub

    Private Sub btnWizardPickle_Click(sender As System.Object, e As System.EventArgs) Handles btnWizardPickle.Click
        picPicture.Image = My.Resources.pickBoss3Stand
        lblName.Text = "Wizard Pickle"
        lblDescription.Text = "After he mastered fire, ice, plants, lightning, metal and plasma, Wizard Pickle became the ultimate wizard."
    End Sub

    Private Sub btnSpikeRail_Click(sender As System.Object, e As System.EventArgs) Handles btnSpikeRail.Click
        picPicture.Image = My.Resources.pickRailSpike
        lblName.Text = "Rail Spike"
        lblDescription.Text = "A spike on rail."
    End Sub

    Private Sub btnButton_Click(sender As System.Object, e As System.EventArgs) Handles btnButton.Click
        picPicture.Image = My.Resources.pickButtonDown
        lblName.Text = "Button"
        ' This description names the Rail Spike entry by the display text set in
        ' btnSpikeRail_Click. The two are plain strings with no link between them, so renaming one
        ' means updating the other by hand.
        lblDescription.Text = "A button that activates the Rail Spike."
    End Sub

    Private Sub btnAutoGravityChanger_Click(sender As System.Object, e As System.EventArgs) Handles btnAutoGravityChanger.Click
        picPicture.Image = My.Resources.GBZAutoGravityChange
        lblName.Text = "Grav. Changer"
        lblDescription.Text = "Automatically changes gravity."
    End Sub

    Private Sub btnPickleExploder_Click(sender As System.Object, e As System.EventArgs) Handles btnPickleExploder.Click
        picPicture.Image = My.Resources.pickExploder
        lblName.Text = "Pickle Exploder"
        lblDescription.Text = "Used as a last resort weapon, this pickle will destroy everything in its cell if shot."
    End Sub

    Private Sub btnRobotPickle_Click(sender As System.Object, e As System.EventArgs) Handles btnRobotPickle.Click
        picPicture.Image = My.Resources.pickBoss4Stand
        lblName.Text = "Robot Pickle"
        lblDescription.Text = "A huge robot controlled by a pickle. Armed with thick armor, speed booster and an arm that can shoot almost anything, Robot Pickle is the ultimate robot."
    End Sub

    Private Sub btnHomingMine_Click(sender As System.Object, e As System.EventArgs) Handles btnHomingMine.Click
        picPicture.Image = My.Resources.pickHomingMine
        lblName.Text = "Homing Mine"
        lblDescription.Text = "A smart mine that will follow you at a slow speed."
    End Sub

    Private Sub btnSpikeButton_Click(sender As System.Object, e As System.EventArgs) Handles btnSpikeButton.Click
        picPicture.Image = My.Resources.pickSpikeButton1
        lblName.Text = "Spike Button"
        lblDescription.Text = "A button that you must shoot to reveal the exit."
    End Sub

    Private Sub btnElitePickle_Click(sender As System.Object, e As System.EventArgs) Handles btnElitePickle.Click
        picPicture.Image = My.Resources.pickElitePickleMovingLeftDown
        lblName.Text = "Elite Pickle"
        lblDescription.Text = "The equivalent for Pickle in the Elite Team. Moves faster than regular Pickles and can't be killed."
    End Sub

    Private Sub btnEliteShooter_Click(sender As System.Object, e As System.EventArgs) Handles btnEliteShooter.Click
        picPicture.Image = My.Resources.pickEliteShooterStanding
        lblName.Text = "Elite Shooter"
        ' This text refers to three other entries by their display names: Holo-Shield Pickle,
        ' Throwing Pickle and Homing Mine. Those names are set as separate literals in their own
        ' handlers, so they must be kept in step manually.
        lblDescription.Text = "Elite Shooter is a deadly combination between Holo-Shield Pickle, Throwing Pickle and Homing Mine: It moves up and down to follow you and shoots apples in the same time, and is invincible."
    End Sub

    Private Sub btnPickleCaptain_Click(sender As System.Object, e As System.EventArgs) Handles btnPickleCaptain.Click
        picPicture.Image = My.Resources.pickBoss5StandDown1
        lblName.Text = "Pickle Captain"
        ' This description also mentions Homing Mine by its display name, the same hand-kept
        ' dependency as in the Elite Shooter entry.
        lblDescription.Text = "The strongest pickle and the captain of all the pickles. It can shoot apples, lasers and much more, has an extremly strong helmet, can change gravity and has a trusty Homing Mine ready to attack. With all this Pickle Captain is, undoubtedly, the ultimate pickle."
    End Sub

    Private Sub btnFreezer_Click(sender As System.Object, e As System.EventArgs) Handles btnFreezer.Click
        picPicture.Image = My.Resources.pickFreezerDown
        lblName.Text = "Freezer"
        ' No handler resets the panel or selects a default entry. Until a button is clicked, the
        ' picture and labels show whatever they were given outside these handlers.
        lblDescription.Text = "An object that will make you slow when in a level. The only way to disable it is to touch it."
    End Sub
End Class
