''' <summary>
''' Checks the menu's four section buttons on a loaded menu over the shared catalogue, both by click
''' and by keyboard. Each button opens the single guide at the menu's position, sets theType, points
''' the sound player at the section's sound and hides the menu.
''' </summary>
Public Class MenuTests
    Inherits FormsTest

    <Theory>
    <InlineData("btnInternetTV", "INTERNETTV", "internettv.wav")>
    <InlineData("btnInternetRadio", "INTERNETRADIO", "internetradio.wav")>
    <InlineData("btnOnDemand", "ONDEMAND", "ondemand.wav")>
    <InlineData("btnLearning", "LEARNING", "learning.wav")>
    Public Sub SectionButtonOpensItsGuideInPlaceOfTheMenu(ByVal button As String, ByVal type As String, ByVal sound As String)
        UseCatalogue()
        Dim menu As intro = ShowLoadedMenu()
        menu.Location = New Point(40, 30)
        ' The Controls indexer finds the button by its Name.
        CType(menu.Controls(button), Button).PerformClick()

        Dim guide As internettv = Application.OpenForms.OfType(Of internettv)().Single()
        Assert.Equal(type, theType)
        Assert.EndsWith("/" & sound, menu.SoundPlayer.URL)
        Assert.True(guide.Visible)
        Assert.Equal(New Point(40, 30), guide.Location)
        Assert.False(menu.Visible)
    End Sub

    <Fact>
    Public Sub ArrowsMoveTheMarkedFocusAndEnterOpensTheSection()
        UseCatalogue()
        Dim menu As intro = ShowLoadedMenu()
        menu.Activate()
        menu.btnInternetTV.Focus()
        PumpUntil(Function() menu.btnInternetTV.Focused)
        ' The focused button is marked Aquamarine, and the one it leaves turns back to White.
        Assert.Equal(Color.Aquamarine, menu.btnInternetTV.BackColor)

        KeyDown(menu, Keys.Right)
        Assert.True(menu.btnInternetRadio.Focused)
        Assert.Equal(Color.Aquamarine, menu.btnInternetRadio.BackColor)
        Assert.Equal(Color.White, menu.btnInternetTV.BackColor)

        KeyDown(menu, Keys.Enter)
        Assert.Equal("INTERNETRADIO", theType)
        Assert.False(menu.Visible)
    End Sub

    ''' <summary>A key pressed on the focused control, through the form's key handling.</summary>
    Private Shared Sub KeyDown(ByVal menu As intro, ByVal key As Keys)
        Dim focused As Control = menu.ActiveControl
        ' &H100 is WM_KEYDOWN, whose wParam carries the key code. PreProcessMessage runs the key
        ' through the preprocessing the message loop would apply, including the form's, and
        ' DoEvents then handles whatever that posted.
        Dim msg As Message = Message.Create(focused.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        focused.PreProcessMessage(msg)
        Application.DoEvents()
    End Sub
End Class
