' Shows the startup menu form: on load it starts a timer whose tick downloads a comma-separated
' channel catalogue, fetches missing logo bitmaps next to it, and fills ChannelArray from its
' rows. The menu buttons are enabled only after that load succeeds; if it throws, the error is
' shown and the timer stays on, so the load is tried again. Each wired menu button sets theType,
' plays a clip through SoundPlayer, opens an internettv form at this form's position and hides
' this one. Escape ends the program.
Option Strict Off
Option Explicit On

Public Class intro
    Inherits System.Windows.Forms.Form

    <STAThread()> _
    Shared Sub Main()
        ' Runs the message loop on the default intro instance; the loop lasts while that form
        ' lives, even when it is hidden.
        System.Windows.Forms.Application.Run(My.Forms.intro)
    End Sub

    Private Sub intro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStripStatusLabel1.Text = "FreeIPTV System - Copyright 2005 Sam Carter tvportal.example"
        ' The work is left to the timer so that Load returns and the form can paint before the
        ' blocking downloads start.
        tmrLoadLogos.Enabled = True

    End Sub

    Private Sub tmrLoadLogos_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLoadLogos.Tick
        Dim myclient As New Net.WebClient
        Dim line As String
        ' Starts as Nothing so the Finally can tell whether the reader was ever opened.
        Dim sr As System.IO.StreamReader = Nothing
        ' Seeded with a non-empty value so that the Do Until loop runs its first pass.
        line = "not done"

        Try
            ' Download a File
            myclient.DownloadFile("http://www.tvportal.example/content/freeiptv.csv", "freeiptv.csv")
            ' The catalogue is saved in the working directory and read back from there; a failed
            ' download throws straight to the outer Catch.
            sr = New System.IO.StreamReader("freeiptv.csv")
            Dim fields() As String

            ProgressBar1.Maximum = 100

            ' ReadLine gives Nothing at end of file, and Nothing = "" is True in VB, so the loop
            ' stops there; a blank line in the middle also stops it, leaving later rows unread.
            Do Until line = ""
                line = sr.ReadLine()

                ' Counts every read, including the final one that ends the loop.
                maxchannels = maxchannels + 1


                If line <> "" Then
                    ' Plain split with no quoting, so a description of "News, sport" gives
                    ' fields(16) = "News" and an extra fields(17).
                    fields = Split(line, ",")
                    ' A row without a comma has no fields(1). It throws here, outside the inner
                    ' Try, and ends the whole load.
                    If fields(1) <> "" Then
                        Dim fileInfo As System.IO.FileInfo

                        Try

                            ' A name that resolves outside the working folder gets no logo
                            ' download, but the channel record below is still stored.
                            If IsInsideFolder(".", fields(1) & ".BMP") Then
                                fileInfo = New System.IO.FileInfo(fields(1) & ".BMP")
                                ' An existing bitmap is kept and not fetched again.
                                If fileInfo.Exists Then
                                Else
                                    myclient.DownloadFile("http://www.tvportal.example/content/logos/" & fields(1) & ".BMP", fields(1) & ".BMP")
                                End If
                            End If


                            Dim theNum As Integer
                            ' With Option Strict Off the text converts and is floored: "12" or
                            ' "12.7" both give slot 12, while a non-numeric id throws into the
                            ' empty Catch and the row is skipped.
                            theNum = Int(fields(0))
                            ' A later row with the same id overwrites the slot. A row with fewer
                            ' than 17 fields throws at the first missing index, leaving the fields
                            ' before it already written.
                            ChannelArray(theNum).id = fields(0)
                            ChannelArray(theNum).channelname = fields(1)
                            ChannelArray(theNum).medialink = fields(2)
                            ChannelArray(theNum).url = fields(3)
                            ChannelArray(theNum).bitrate = fields(4)
                            ChannelArray(theNum).longname = fields(5)
                            ChannelArray(theNum).type = fields(6)
                            ChannelArray(theNum).category = fields(7)
                            ChannelArray(theNum).subcategory = fields(8)
                            ChannelArray(theNum).length = fields(9)
                            ChannelArray(theNum).stars = fields(10)
                            ChannelArray(theNum).rated = fields(11)
                            ChannelArray(theNum).dateadded = fields(12)
                            ChannelArray(theNum).dateupdated = fields(13)
                            ChannelArray(theNum).login = fields(14)
                            ChannelArray(theNum).password = fields(15)
                            ChannelArray(theNum).description = fields(16)


                        Catch ex As Exception

                        End Try

                        ' The bar moves one step per named row and stops at 100; with 250 rows it
                        ' is full after the first 100.
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            ProgressBar1.Value = ProgressBar1.Value + 1
                        End If
                    End If
                End If
            Loop

            ' Fills the bar even when the file had fewer than 100 rows.
            ProgressBar1.Value = ProgressBar1.Maximum
            ' Turned off so that a finished load is not run again on the next tick.
            tmrLoadLogos.Enabled = False
            btnInternetTV.Enabled = True
            btnInternetRadio.Enabled = True
            btnOnDemand.Enabled = True
            btnLearning.Enabled = True
            SoundPlayer.URL = "http://www.tvportal.example/content/program/welcome.wav"
        Catch exe As Exception
            ' The modal box runs the message loop, so the timer waits until it is closed.
            tmrLoadLogos.Enabled = False
            MsgBox(exe.ToString)
            ' Back on after the box closes, so the next tick repeats the whole download and parse.
            tmrLoadLogos.Enabled = True
        Finally
            ' A reader left open would keep the next try from downloading the catalogue again.
            If sr IsNot Nothing Then sr.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Returns True only when fileName, resolved against baseFolder, stays inside it. GetFullPath
    ''' folds ".." parts, so "..\x.BMP" lands in the parent and fails the prefix test.
    ''' </summary>
    Private Shared Function IsInsideFolder(ByVal baseFolder As String, ByVal fileName As String) As Boolean
        Dim basePath As String = System.IO.Path.GetFullPath(baseFolder)
        ' The trailing separator keeps a folder such as "C:\app2" from passing as inside "C:\app".
        If Not basePath.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
            basePath = basePath & System.IO.Path.DirectorySeparatorChar
        End If
        ' Path.Combine returns a rooted fileName unchanged, so an absolute name is judged by its
        ' own location.
        Dim fullPath As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(basePath, fileName))
        Return fullPath.StartsWith(basePath, System.StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub btnInternetTV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInternetTV.Click
        Dim newform As New internettv
        Try
            SoundPlayer.URL = "http://www.tvportal.example/content/program/internettv.wav"

            ' Set before Show, so the value is already in place when the new form's Load runs.
            theType = "INTERNETTV"
            newform.Location = Me.Location
            newform.Show()
            ' Hidden rather than closed, because closing this form would end the message loop
            ' started in Main.
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnOnDemand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOnDemand.Click
        Dim newform As New internettv
        Try
            SoundPlayer.URL = "http://www.tvportal.example/content/program/ondemand.wav"
            newform.Location = Me.Location
            theType = "ONDEMAND"
            newform.Show()
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLearning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLearning.Click
        Dim newform As New internettv
        Try
            SoundPlayer.URL = "http://www.tvportal.example/content/program/learning.wav"
            theType = "LEARNING"
            newform.Location = Me.Location
            newform.Show()
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only starts the clip; unlike the menu buttons above it opens no form.
    ''' </summary>
    Private Sub btnDVD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            SoundPlayer.URL = "http://www.tvportal.example/content/program/dvd.wav"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnWeather_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            SoundPlayer.URL = "http://www.tvportal.example/content/program/weather.wav"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnMaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            SoundPlayer.URL = "http://www.tvportal.example/content/program/maps.wav"
        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnInternetRadio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInternetRadio.Click
        Dim newform As New internettv
        Try
            SoundPlayer.URL = "http://www.tvportal.example/content/program/internetradio.wav"
            theType = "INTERNETRADIO"
            newform.Location = Me.Location
            newform.Show()
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnReviews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SoundPlayer.URL = "http://www.tvportal.example/content/program/reviews.wav"
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Try
            ' False lets every key go on to normal processing.
            ProcessCmdKey = False

            Select Case keyData
                Case Keys.Escape
                    ' End stops the process at once, so the function never returns for Escape.
                    Me.Dispose()
                    End
            End Select

        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Each of the four menu buttons turns aquamarine while it has focus and white when focus
    ''' leaves, marking the keyboard selection.
    ''' </summary>
    Private Sub btnInternetTV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInternetTV.GotFocus
        btnInternetTV.BackColor = Color.Aquamarine
    End Sub

    Private Sub btnInternetTV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInternetTV.LostFocus
        btnInternetTV.BackColor = Color.White
    End Sub

    Private Sub btnInternetRadio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInternetRadio.GotFocus
        btnInternetRadio.BackColor = Color.Aquamarine

    End Sub

    Private Sub btnInternetRadio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInternetRadio.LostFocus
        btnInternetRadio.BackColor = Color.White
    End Sub

    Private Sub btnOnDemand_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOnDemand.GotFocus
        btnOnDemand.BackColor = Color.Aquamarine
    End Sub

    Private Sub btnOnDemand_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOnDemand.LostFocus
        btnOnDemand.BackColor = Color.White
    End Sub

    Private Sub btnLearning_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLearning.GotFocus
        btnLearning.BackColor = Color.Aquamarine

    End Sub

    Private Sub btnLearning_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLearning.LostFocus
        btnLearning.BackColor = Color.White
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
