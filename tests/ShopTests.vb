''' <summary>The upgrade shop spends points on speed, range and seeds.</summary>
Public Class ShopTests
    ''' <summary>Opens the shop from the menu, as its upgrade button does.</summary>
    Private Shared Function OpenShop(points As Integer) As upgradeShop
        ' The points are written before the click opens the shop, so the shop starts from this
        ' balance.
        Settings.points = points
        Dim menu = Forms.fMenu
        menu.Show()
        Raise(menu, "btnUpgrade_Click")
        Return Forms.upgradeShop
    End Function

    <Fact>
    Public Sub SpeedCostsTenPointsAndStopsAtFour()
        Fresh()
        Dim shop = OpenShop(40)
        ' From speed 2, one purchase gives 3 and takes 10 of the 40 points; both labels show the
        ' new values.
        Raise(shop, "btnMoreSpeed_Click")
        Assert.Equal(3, Settings.speed)
        Assert.Equal(30, Settings.points)
        Assert.Equal("3", shop.lblSpeed.Text)
        Assert.Equal("30", shop.lblPoints.Text)
        Raise(shop, "btnMoreSpeed_Click")
        ' At speed 4 the third click only raises one dialog, so speed stays 4 and points stay 20.
        Assert.Equal(1, Answering(DialogResult.OK, Sub() Raise(shop, "btnMoreSpeed_Click")))
        Assert.Equal(4, Settings.speed)
        Assert.Equal(20, Settings.points)
    End Sub

    <Fact>
    Public Sub RangeCostsTenPointsAndAddsFive()
        Fresh()
        Dim shop = OpenShop(40)
        Raise(shop, "btnMoreRange_Click")
        Assert.Equal(55, Settings.range)
        Assert.Equal(30, Settings.points)
        ' lblRange shows the range times four, so 55 shows as 220.
        Assert.Equal("220", shop.lblRange.Text)
        Assert.Equal("30", shop.lblPoints.Text)
    End Sub

    <Fact>
    Public Sub SeedCostsFivePointsAndStopsAtMaxSeeds()
        Fresh()
        Dim shop = OpenShop(40)
        ' Buying maxSeeds seeds at 5 points each must fit in 40 points; both seeds and boughtSeeds
        ' count up, and one more click only shows a dialog.
        For i = 1 To Settings.maxSeeds
            Raise(shop, "btnSeeds_Click")
        Next
        Assert.Equal(1, Answering(DialogResult.OK, Sub() Raise(shop, "btnSeeds_Click")))
        Assert.Equal(Settings.maxSeeds, Settings.seeds)
        Assert.Equal(Settings.maxSeeds, Settings.boughtSeeds)
        Assert.Equal(40 - 5 * Settings.maxSeeds, Settings.points)
        Assert.Equal(CStr(Settings.seeds), shop.lblSeeds.Text)
    End Sub

    <Fact>
    Public Sub ButtonsDisableWhenPointsFallBelowTheirPrice()
        Fresh()
        ' With 15 points, one range purchase leaves 5: too few for speed or range at 10, enough
        ' for a seed at 5, after which the balance of 0 disables seeds too.
        Dim shop = OpenShop(15)
        Raise(shop, "btnMoreRange_Click")
        Assert.False(shop.btnMoreSpeed.Enabled)
        Assert.False(shop.btnMoreRange.Enabled)
        Assert.True(shop.btnSeeds.Enabled)
        Raise(shop, "btnSeeds_Click")
        Assert.False(shop.btnSeeds.Enabled)

        Fresh()
        ' With 9 points the buttons are already set when the shop opens: seeds can be bought,
        ' speed and range cannot.
        shop = OpenShop(9)
        Assert.False(shop.btnMoreSpeed.Enabled)
        Assert.False(shop.btnMoreRange.Enabled)
        Assert.True(shop.btnSeeds.Enabled)
    End Sub

    <Fact>
    Public Sub BackReturnsToTheMenu()
        Fresh()
        Dim shop = OpenShop(0)
        Raise(shop, "btnBack_Click")
        Assert.False(shop.Visible)
        Assert.True(Forms.fMenu.Visible)
    End Sub
End Class
