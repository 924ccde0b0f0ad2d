''' <summary>
''' Drives the section guide only through keys fed to its ProcessCmdKey, over the five-channel
''' catalogue set up in the constructor, and checks the lists, the player and the labels after each
''' step. Browsing runs from the category list through the subcategory list to the channel list, and
''' Left steps back. Escape leaves fullscreen or hides the guide panel, and the next Escape returns
''' to the menu. Most tests start from the freshly opened TV guide or from NEWS1 playing.
''' </summary>
Public Class GuideTests
    Inherits FormsTest

    Public Sub New()
        ' xUnit builds a new instance for every test, so each test gets the catalogue again. The
        ' base constructor has already made the scratch folder current, so the logo bitmaps are
        ' written there.
        UseCatalogue()
    End Sub

    Private Shared Function Items(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of String)().ToArray()
    End Function

    Private Shared Function OpenTVGuide() As internettv
        Return OpenGuide(Function(menu) menu.btnInternetTV)
    End Function

    ''' <summary>Enter, Right, Enter from the section's first category: NEWS1 plays.</summary>
    Private Shared Function PlayNews1() As internettv
        Dim guide As internettv = OpenTVGuide()
        Press(guide, Keys.Enter)
        ' Enter on News lists World and Local. Right on World fills the channel list with ids 1
        ' and 4, so the last Enter plays the first of them.
        Press(guide, Keys.Right)
        Press(guide, Keys.Enter)
        Return guide
    End Function

    <Fact>
    Public Sub GuideBrowsesCategorySubcategoryAndChannelsOfItsSection()
        Dim guide As internettv = OpenTVGuide()
        ' Only INTERNETTV rows count, so the radio channel's Music is absent. News appears once
        ' although three channels carry it.
        Assert.Equal({"News", "Sports"}, Items(guide.lstCategory))

        Press(guide, Keys.Enter)
        ' Subcategories come once each, in order of first appearance: World before Local.
        Assert.Equal({"World", "Local"}, Items(guide.lstSubCategory))
        Assert.True(guide.lstSubCategory.Enabled)
        Assert.False(guide.lstCategory.Enabled)

        Press(guide, Keys.Right)
        ' Items read id:channelname longname, and NEWS2 is left out because its subcategory is
        ' Local.
        Assert.Equal({"1:NEWS1 NEWS1 long", "4:NEWS3 NEWS3 long"}, Items(guide.lstItem))
        Assert.True(guide.lstItem.Enabled)

        ' This Escape hides the panel without leaving the guide, and Left then shows it again.
        Press(guide, Keys.Escape)
        Assert.False(guide.pnlGuide.Visible)
        Press(guide, Keys.Left)
        Assert.True(guide.pnlGuide.Visible)
    End Sub

    <Fact>
    Public Sub UpAndDownStopAtTheEndsOfTheList()
        Dim guide As internettv = OpenTVGuide()
        Press(guide, Keys.Up)
        ' At the top, Up keeps index 0. With two categories, the second Down stays on index 1.
        Assert.Equal(0, guide.lstCategory.SelectedIndex)
        Press(guide, Keys.Down)
        Press(guide, Keys.Down)
        Assert.Equal(1, guide.lstCategory.SelectedIndex)

        ' Right on a category works like Enter, here opening Sports, whose only subcategory is
        ' Football.
        Press(guide, Keys.Right)
        Assert.Equal({"Football"}, Items(guide.lstSubCategory))
    End Sub

    <Fact>
    Public Sub LeftGoesBackOneLevel()
        Dim guide As internettv = OpenTVGuide()
        Press(guide, Keys.Enter)
        Press(guide, Keys.Down)
        Press(guide, Keys.Enter)
        Assert.Equal({"2:NEWS2 NEWS2 long"}, Items(guide.lstItem))

        Press(guide, Keys.Left)
        Assert.True(guide.lstSubCategory.Enabled)
        Assert.False(guide.lstItem.Enabled)
        Press(guide, Keys.Left)
        Assert.True(guide.lstCategory.Enabled)
        Assert.False(guide.lstSubCategory.Enabled)
        Press(guide, Keys.Left)
        Assert.True(guide.lstCategory.Enabled)
    End Sub

    <Fact>
    Public Sub KeyWithModifierDoesNothing()
        Dim guide As internettv = OpenTVGuide()
        ' A modifier bit makes the key value differ from plain Down or Enter, and the guide
        ' ignores such keys.
        Press(guide, Keys.Shift Or Keys.Down)
        Press(guide, Keys.Control Or Keys.Enter)
        Assert.Equal(0, guide.lstCategory.SelectedIndex)
        Assert.True(guide.lstCategory.Enabled)
    End Sub

    <Theory>
    <InlineData(Keys.Enter)>
    <InlineData(Keys.Right)>
    Public Sub ChosenChannelPlaysWithItsDetails(ByVal key As Keys)
        Dim guide As internettv = OpenTVGuide()
        Dim placeholder As Image = guide.imgLogo.Image
        Press(guide, Keys.Enter)
        ' The second Enter opens World's channels, and Down moves to NEWS3, id 4.
        Press(guide, Keys.Enter)
        Press(guide, Keys.Down)
        Press(guide, key)

        ' Setting a non-empty URL puts the player straight into the playing state.
        Assert.Equal("mms://media.example/NEWS3", guide.InternettvPlayer.URL)
        Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, guide.InternettvPlayer.playState)
        Assert.NotSame(placeholder, guide.imgLogo.Image)
        Assert.Equal("NEWS3", guide.lblChannelName.Text)
        Assert.Equal("NEWS3 long", guide.lblLongname.Text)
        Assert.Equal("http://NEWS3.example", guide.lblURL.Text)
        Assert.Equal("About NEWS3", guide.lblDescription.Text)
        Assert.False(guide.pnlGuide.Visible)

        ' A channel whose logo is missing still plays with its details, and no logo.
        IO.File.Delete("NEWS1.BMP")
        ' Up still moves the channel selection while the panel is hidden, here back to NEWS1.
        Press(guide, Keys.Up)
        Press(guide, key)
        Assert.Equal("mms://media.example/NEWS1", guide.InternettvPlayer.URL)
        Assert.Null(guide.imgLogo.Image)
        Assert.Equal("NEWS1", guide.lblChannelName.Text)
        Assert.False(guide.pnlGuide.Visible)
    End Sub

    <Fact>
    Public Sub FTogglesFullscreenOfThePlayingChannel()
        Dim guide As internettv = PlayNews1()
        Press(guide, Keys.F)
        Assert.True(guide.InternettvPlayer.fullScreen)
        Press(guide, Keys.F)
        Assert.False(guide.InternettvPlayer.fullScreen)
        Assert.Equal("Returned from fullscreen", guide.ToolStripStatusLabel1.Text)
    End Sub

    <Fact>
    Public Sub FDoesNothingWhileNothingPlays()
        ' No learning channel: the guide opens empty and starts no stream.
        Dim guide As internettv = OpenGuide(Function(menu) menu.btnLearning)
        Press(guide, Keys.F)
        Assert.False(guide.InternettvPlayer.fullScreen)
    End Sub

    <Fact>
    Public Sub EscapeLeavesFullscreenHidesTheGuideThenLeavesTheScreen()
        Dim guide As internettv = PlayNews1()
        guide.Location = New Point(50, 60)
        ' Down only moves the selection; the asserts below show NEWS1 still playing.
        Press(guide, Keys.Down)
        Press(guide, Keys.F)
        ' The first Escape only leaves fullscreen, and the stream keeps playing.
        Press(guide, Keys.Escape)
        Assert.False(guide.InternettvPlayer.fullScreen)
        Assert.False(guide.pnlGuide.Visible)
        Assert.Equal("mms://media.example/NEWS1", guide.InternettvPlayer.URL)
        Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, guide.InternettvPlayer.playState)

        ' The second Escape stops the player, disposes the guide and shows the menu at the guide's
        ' position.
        Press(guide, Keys.Escape)
        Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, guide.InternettvPlayer.playState)
        Assert.True(guide.IsDisposed)
        Dim menu As intro = pelmeRo.My.Forms.intro
        Assert.True(menu.Visible)
        Assert.Equal(New Point(50, 60), menu.Location)
    End Sub

    <Fact>
    Public Sub ClosingTheGuideStopsPlaybackAndShowsTheMenuInItsPlace()
        Dim guide As internettv = PlayNews1()
        guide.Location = New Point(50, 60)
        ' Closing the form directly has the same effect as the second Escape.
        guide.Close()
        Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, guide.InternettvPlayer.playState)
        Dim menu As intro = pelmeRo.My.Forms.intro
        Assert.True(menu.Visible)
        Assert.Equal(New Point(50, 60), menu.Location)
    End Sub

    <Fact>
    Public Sub PlayerStatusShowsInTheStatusBar()
        Dim guide As internettv = PlayNews1()
        Assert.Contains("NEWS1", guide.InternettvPlayer.status)
        ' The label mirrors the player's status text, which the player sets on each URL change and
        ' announces through StatusChange.
        Assert.Equal(guide.InternettvPlayer.status, guide.ToolStripStatusLabel1.Text)
    End Sub

    <Fact>
    Public Sub PlayerFillsTheResizedGuide()
        Dim guide As internettv = OpenTVGuide()
        guide.Size = New Size(700, 500)
        ' A 700 by 500 guide gives a player 690 wide and 470 high.
        Assert.Equal(guide.Width - 10, guide.InternettvPlayer.Width)
        Assert.Equal(guide.Height - 30, guide.InternettvPlayer.Height)
        Assert.True(guide.InternettvPlayer.Width < 700)
    End Sub
End Class
