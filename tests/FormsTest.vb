''' <summary>
''' Base of the tests that open the program's forms: each test runs in a scratch working folder,
''' and afterwards every form is closed, the catalogue emptied and the folder deleted.
''' </summary>
Public MustInherit Class FormsTest
    Implements IDisposable

    Protected ReadOnly workFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    Protected Sub New()
        IO.Directory.CreateDirectory(workFolder)
        Environment.CurrentDirectory = workFolder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Dispose()
        Next
        Array.Clear(ChannelArray, 0, ChannelArray.Length)
        maxchannels = 0
        IO.Directory.Delete(workFolder, True)
    End Sub

    ''' <summary>Feeds a key to a form's ProcessCmdKey, which sees every key first.</summary>
    Protected Shared Sub Press(ByVal form As Form, ByVal key As Keys)
        GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {New Message(), key})
    End Sub

    ''' <summary>Runs the message loop until the condition holds, for 20 seconds at most.</summary>
    Protected Shared Sub PumpUntil(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Now.AddSeconds(20)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>The menu as a catalogue load leaves it: shown, timer stopped, buttons enabled.</summary>
    Protected Shared Function ShowLoadedMenu() As intro
        Dim menu As intro = pelmeRo.My.Forms.intro
        menu.Show()
        menu.tmrLoadLogos.Enabled = False
        For Each button As Button In SectionButtons(menu)
            button.Enabled = True
        Next
        Return menu
    End Function

    Protected Shared Function SectionButtons(ByVal menu As intro) As Button()
        Return {menu.btnInternetTV, menu.btnInternetRadio, menu.btnOnDemand, menu.btnLearning}
    End Function

    ''' <summary>A catalogue of two TV categories, one with two subcategories, and a radio channel.</summary>
    Protected Shared Sub UseCatalogue()
        AddChannel(1, "NEWS1", "INTERNETTV", "News", "World")
        AddChannel(2, "NEWS2", "INTERNETTV", "News", "Local")
        AddChannel(3, "SPORT1", "INTERNETTV", "Sports", "Football")
        AddChannel(4, "NEWS3", "INTERNETTV", "News", "World")
        AddChannel(5, "RADIO1", "INTERNETRADIO", "Music", "Rock")
        ' The load counts the end of the file as a row too.
        maxchannels = 6
    End Sub

    Private Shared Sub AddChannel(ByVal id As Integer, ByVal name As String, ByVal type As String, ByVal category As String, ByVal subcategory As String)
        ChannelArray(id).id = CStr(id)
        ChannelArray(id).channelname = name
        ChannelArray(id).medialink = "mms://media.example/" & name
        ChannelArray(id).url = "http://" & name & ".example"
        ChannelArray(id).longname = name & " long"
        ChannelArray(id).type = type
        ChannelArray(id).category = category
        ChannelArray(id).subcategory = subcategory
        ChannelArray(id).description = "About " & name
        Using logo As New Bitmap(1, 1)
            logo.Save(name & ".BMP", Imaging.ImageFormat.Bmp)
        End Using
    End Sub

    ''' <summary>Clicks a section button of the loaded menu and returns the guide it opens.</summary>
    Protected Shared Function OpenGuide(ByVal section As Func(Of intro, Button)) As internettv
        section(ShowLoadedMenu()).PerformClick()
        Return Application.OpenForms.OfType(Of internettv)().Single()
    End Function
End Class
