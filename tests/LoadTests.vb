''' <summary>
''' Runs the menu's catalogue load against a local content server. Each test writes freeiptv.csv and
''' logo files under a server folder, serves them on loopback and points the default web proxy
''' there. LoadMenu then pumps messages until the menu's timer stops itself. The tests then check
''' ChannelArray, the logo files in the working folder and the menu's controls, including rows that
''' are left out and failed downloads the timer retries.
''' </summary>
Public Class LoadTests
    Inherits FormsTest

    Private ReadOnly serverFolder As String = IO.Path.Combine(workFolder, "server")

    ''' <summary>Serves the catalogue and the logos of the named channels on this machine.</summary>
    Private Sub Serve(ByVal catalogue As String, ByVal ParamArray logos() As String)
        IO.Directory.CreateDirectory(IO.Path.Combine(serverFolder, "content", "logos"))
        IO.File.WriteAllText(IO.Path.Combine(serverFolder, "content", "freeiptv.csv"), catalogue)
        For Each name As String In logos
            IO.File.WriteAllText(IO.Path.Combine(serverFolder, "content", "logos", name & ".BMP"), "logo of " & name)
        Next
        ' Port 0 lets the system choose a free port, which is read back from LocalEndpoint.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        ' The name is qualified because this class's own Serve hides the module's. As a background
        ' thread, it does not keep the test process alive.
        Dim server As New Threading.Thread(Sub() ContentServer.ContentServer.Serve(listener, serverFolder))
        server.IsBackground = True
        server.Start()
        ' The program's requests go through the default proxy, so they arrive here as absolute
        ' URLs whose path the server maps under serverFolder. Each later call repoints the proxy
        ' at its own new listener.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
    End Sub

    Private Shared Function Row(ByVal id As Integer, ByVal name As String) As String
        ' Seventeen comma-separated fields in the order of the channel structure, ending in CRLF.
        Return id & "," & name & ",mms://media.example/" & name & ",http://" & name & ".example,300," & name &
            " long,INTERNETTV,News,World,live,3,G,2005-01-01,2005-02-01,login,password,About " & name & vbCrLf
    End Function

    Private Shared Function Fields(ByVal c As channel) As String()
        Return {c.id, c.channelname, c.medialink, c.url, c.bitrate, c.longname, c.type, c.category, c.subcategory,
            c.length, c.stars, c.rated, c.dateadded, c.dateupdated, c.login, c.password, c.description}
    End Function

    ''' <summary>Shows the menu and runs the message loop until its timer has loaded the catalogue.</summary>
    Private Shared Function LoadMenu() As intro
        Dim menu As intro = pelmeRo.My.Forms.intro
        menu.Show()
        PumpUntil(Function() Not menu.tmrLoadLogos.Enabled)
        Return menu
    End Function

    <Fact>
    Public Sub MenuTimerLoadsCatalogueAndLogosThenEnablesTheSections()
        Serve(Row(1, "NEWS1") & Row(2, "NEWS2"), "NEWS1", "NEWS2")
        Dim menu As intro = pelmeRo.My.Forms.intro
        Assert.All(SectionButtons(menu), Sub(button) Assert.False(button.Enabled))

        LoadMenu()
        ' Trimming the CRLF and splitting on commas gives the 17 expected fields, which are
        ' compared in order with the loaded channel.
        Assert.Equal(Split(Row(1, "NEWS1").TrimEnd(), ","), Fields(ChannelArray(1)))
        Assert.Equal(Split(Row(2, "NEWS2").TrimEnd(), ","), Fields(ChannelArray(2)))
        Assert.Equal("logo of NEWS2", IO.File.ReadAllText("NEWS2.BMP"))
        Assert.Equal(menu.ProgressBar1.Maximum, menu.ProgressBar1.Value)
        Assert.All(SectionButtons(menu), Sub(button) Assert.True(button.Enabled))
        Assert.EndsWith("/welcome.wav", menu.SoundPlayer.URL)
    End Sub

    <Fact>
    Public Sub PresentLogoIsKeptRowWithoutLogoIsLeftOutBlankLineEndsTheCatalogue()
        IO.File.WriteAllText("NEWS1.BMP", "kept")
        ' NEWS2 has no served logo, and the empty line sits before NEWS3's row.
        Serve(Row(1, "NEWS1") & Row(2, "NEWS2") & vbCrLf & Row(3, "NEWS3"), "NEWS1", "NEWS3")
        LoadMenu()
        Assert.Equal("kept", IO.File.ReadAllText("NEWS1.BMP"))
        Assert.Equal("NEWS1", ChannelArray(1).channelname)
        ' Array.Clear in the base class leaves every field Nothing, so Null means the row was
        ' never stored.
        Assert.Null(ChannelArray(2).id)
        Assert.Null(ChannelArray(3).id)
        Assert.False(IO.File.Exists("NEWS3.BMP"))
    End Sub

    <Fact>
    Public Sub FailedLoadShowsTheErrorAndTriesAgainOnTheNextTick()
        ' Nothing listens on this port, so the first download fails.
        Dim closed As New TcpListener(IPAddress.Loopback, 0)
        closed.Start()
        ' The port comes from a listener that is stopped at once, so connections to it are
        ' refused.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(closed.LocalEndpoint, IPEndPoint).Port)
        closed.Stop()
        ' The error box is modal, so this timer closes it. After the first error the server serves
        ' a row without a comma, and after the second the whole catalogue.
        Dim errorsShown As New List(Of Form)
        Dim closer As New Timer With {.Interval = 20, .Enabled = True}
        AddHandler closer.Tick, Sub()
                                    ' Any form other than the menu that hasn't been seen before is
                                    ' a new error box. It is recorded before it is closed, and the
                                    ' running count decides what the server serves next.
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) Not TypeOf f Is intro AndAlso Not errorsShown.Contains(f)).ToList()
                                        errorsShown.Add(box)
                                        If errorsShown.Count = 1 Then Serve("broken" & vbCrLf)
                                        If errorsShown.Count = 2 Then Serve(Row(1, "NEWS1"), "NEWS1")
                                        box.Close()
                                    Next
                                End Sub
        Dim menu As intro = LoadMenu()
        closer.Dispose()
        ' Two failures, then a successful third attempt, after which the timer stays off.
        Assert.Equal(2, errorsShown.Count)
        Assert.False(menu.tmrLoadLogos.Enabled)
        Assert.Equal("NEWS1", ChannelArray(1).channelname)
    End Sub
End Class
