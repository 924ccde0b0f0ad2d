''' <summary>
''' A Windows Forms screen that plays channels in a Windows Media Player control and lets the user
''' pick one from a three-level guide (category, subcategory, channel) using only the keyboard. The
''' guide is built from the shared ChannelArray, filtered to entries whose type equals theType, and
''' the lists are refilled on demand as the user moves deeper. Which level is active is encoded only
''' in the Enabled flags of the three list boxes, which ProcessCmdKey reads on every key. Focus is
''' always pushed back to txtkey so every key reaches ProcessCmdKey. Leaving the screen stops
''' playback and shows the intro form at this form's position.
''' </summary>
Public Class internettv
    ''' <summary>
    ''' Runs when the form closes by any route: it leaves fullscreen, clears the URL to stop
    ''' playback, disposes the form and then shows intro at the same screen position; any exception
    ''' is swallowed so closing never reports an error.
    ''' </summary>
    Private Sub internettv_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            InternettvPlayer.fullScreen = False
            InternettvPlayer.URL = ""
            Me.Dispose()
            intro.Location = Me.Location
            intro.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub internettv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    Private Sub internettv_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim a As Short
            Dim b As Short
            Dim found As Boolean
            ' The player is sized from the form's size minus fixed margins; the Resize handler
            ' repeats the same arithmetic so both stay in step.
            InternettvPlayer.Width = Me.Width - 10
            InternettvPlayer.Height = Me.Height - 30
            ' ChannelArray is scanned from index 1 to maxchannels, so index 0 is never read; each
            ' distinct category among entries of the current type is added once, in first-seen
            ' order, e.g. News, Sports, News gives News then Sports.
            For a = 1 To maxchannels
                If ChannelArray(a).type = theType Then
                    found = False
                    ' A linear scan of the items already added is the duplicate check, so the cost
                    ' grows with categories times channels.
                    For b = 0 To lstCategory.Items.Count - 1
                        If lstCategory.Items(b) = ChannelArray(a).category Then
                            found = True
                        End If
                    Next
                    If Not found Then
                        lstCategory.Items.Add(ChannelArray(a).category)
                    End If

                End If
            Next


            ' If no entry matches theType, the list is empty and this assignment throws, so the
            ' empty Catch skips the welcome clip and the focus call below.
            lstCategory.SelectedIndex = 0
            InternettvPlayer.URL = "http://www.channelhub.example/welcome-internettv.wmv"
            txtkey.Focus()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub InternettvPlayer_StatusChange(sender As System.Object, e As System.EventArgs) Handles InternettvPlayer.StatusChange
        Try
            ' Mirrors the player's status text in the status bar each time the player reports a
            ' change.
            Me.ToolStripStatusLabel1.Text = InternettvPlayer.status
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Handles all navigation keys for the form; the result stays False for every key, so the key
    ''' is still passed on to normal processing after this code has acted on it.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Try
            ProcessCmdKey = False
            Dim a As Short
            Dim b As Short
            Dim found As Boolean
            Dim itemParts As String()
            Dim logo As Bitmap
            Dim menustate As Short
            Dim c As Short


            ' The active guide level is derived from which list is enabled: only lstCategory gives
            ' 1, only lstSubCategory gives 2, only lstItem gives 3; any other mix leaves menustate
            ' at 0 and the Enter, arrow and Right cases then do nothing except show the guide.
            If lstCategory.Enabled = True And lstSubCategory.Enabled = False And lstItem.Enabled = False Then
                menustate = 1
            End If
            If lstCategory.Enabled = False And lstSubCategory.Enabled = True And lstItem.Enabled = False Then
                menustate = 2
            End If
            If lstCategory.Enabled = False And lstSubCategory.Enabled = False And lstItem.Enabled = True Then
                menustate = 3
            End If
            Select Case keyData
                Case Keys.F ' fullscreen change
                    If InternettvPlayer.fullScreen = False Then
                        ' Fullscreen is only entered while a clip is actually playing; a second F
                        ' press always leaves it and puts focus back on txtkey.
                        If InternettvPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying Then
                            InternettvPlayer.fullScreen = True
                        End If
                    Else
                        InternettvPlayer.fullScreen = False
                        Me.ToolStripStatusLabel1.Text = "Returned from fullscreen"
                        txtkey.Focus()
                    End If

                Case Keys.Escape
                    InternettvPlayer.fullScreen = False
                    ' Escape first closes the guide if it is open, so two presses are needed to
                    ' leave the screen while the guide is visible.
                    If pnlGuide.Visible = True Then
                        pnlGuide.Visible = False
                    Else
                        ' Playback stops only when Escape leaves the screen, as in FormClosed.
                        InternettvPlayer.URL = ""
                        Me.Dispose()
                        intro.Location = Me.Location
                        intro.Show()
                    End If
                ' Enter and Right both move one level deeper, or at level 3 start the selected
                ' channel; Right repeats the same steps below.
                Case Keys.Enter, Keys.Execute
                    pnlGuide.Visible = True
                    Select Case menustate
                        Case 1
                            ' The subcategory list is rebuilt from scratch for the selected
                            ' category, deduplicated the same way as categories in Load.
                            lstSubCategory.Items.Clear()
                            For a = 1 To maxchannels
                                If (ChannelArray(a).type = theType) And (lstCategory.SelectedItem = ChannelArray(a).category) Then
                                    found = False
                                    For b = 0 To lstSubCategory.Items.Count - 1
                                        If lstSubCategory.Items(b) = ChannelArray(a).subcategory Then
                                            found = True
                                        End If
                                    Next
                                    If Not found Then
                                        lstSubCategory.Items.Add(ChannelArray(a).subcategory)
                                    End If
                                End If
                            Next
                            ' Selecting the first entry and switching the Enabled flags is what
                            ' advances menustate to 2 on the next key press; an empty list makes
                            ' this line throw and the level does not change.
                            lstSubCategory.SelectedIndex = 0
                            lstCategory.Enabled = False
                            lstSubCategory.Enabled = True

                        Case 2
                            ' Every matching channel is listed without deduplication, each as
                            ' "id:channelname longname".
                            lstItem.Items.Clear()
                            For c = 1 To maxchannels
                                If (ChannelArray(c).type = theType) And (lstCategory.SelectedItem = ChannelArray(c).category) And (lstSubCategory.SelectedItem = ChannelArray(c).subcategory) Then
                                    ' The id before the first colon is what level 3 parses back,
                                    ' e.g. id 12 and name ABC give "12:ABC ...".
                                    lstItem.Items.Add(ChannelArray(c).id & ":" & ChannelArray(c).channelname & " " & ChannelArray(c).longname)
                                End If
                            Next
                            lstItem.SelectedIndex = 0
                            lstCategory.Enabled = False
                            lstSubCategory.Enabled = False
                            lstItem.Enabled = True

                        Case 3
                            ' Splitting "12:ABC News" on ":" gives itemParts(0) = "12", and CShort
                            ' turns it into index 12; this relies on each entry's id equal to its
                            ' own index in ChannelArray, and a name containing a colon does not
                            ' matter because only the first part is used.
                            itemParts = Split(lstItem.SelectedItem, ":")
                            ' Setting URL starts the chosen channel's media link in the player.
                            InternettvPlayer.URL = ChannelArray(CShort(itemParts(0))).medialink
                            ' The logo is read from a file named after the channel plus ".BMP",
                            ' relative to the current directory. If that file cannot be opened,
                            ' the logo stays blank and the labels below still show the channel.
                            Try
                                logo = New Bitmap(ChannelArray(CShort(itemParts(0))).channelname & ".BMP")
                            Catch ex As Exception
                                logo = Nothing
                            End Try
                            ' The previous logo is released so its file is not kept open.
                            If imgLogo.Image IsNot Nothing Then imgLogo.Image.Dispose()
                            imgLogo.Image = logo
                            lblChannelName.Text = ChannelArray(CShort(itemParts(0))).channelname
                            lblLongname.Text = ChannelArray(CShort(itemParts(0))).longname
                            lblURL.Text = ChannelArray(CShort(itemParts(0))).url
                            lblDescription.Text = ChannelArray(CShort(itemParts(0))).description
                            ' The guide is hidden once a channel starts, but the lists stay at
                            ' level 3, so the next Enter or Right picks from the same channel
                            ' list.
                            pnlGuide.Visible = False
                    End Select
                Case Keys.Right
                    pnlGuide.Visible = True
                    Select Case menustate
                        Case 1
                            lstSubCategory.Items.Clear()
                            For a = 1 To maxchannels
                                If (ChannelArray(a).type = theType) And (lstCategory.SelectedItem = ChannelArray(a).category) Then
                                    found = False
                                    For b = 0 To lstSubCategory.Items.Count - 1
                                        If lstSubCategory.Items(b) = ChannelArray(a).subcategory Then
                                            found = True
                                        End If
                                    Next
                                    If Not found Then
                                        lstSubCategory.Items.Add(ChannelArray(a).subcategory)
                                    End If
                                End If
                            Next
                            lstSubCategory.SelectedIndex = 0
                            lstCategory.Enabled = False
                            lstSubCategory.Enabled = True

                        Case 2
                            lstItem.Items.Clear()
                            For c = 1 To maxchannels
                                If (ChannelArray(c).type = theType) And (lstCategory.SelectedItem = ChannelArray(c).category) And (lstSubCategory.SelectedItem = ChannelArray(c).subcategory) Then
                                    lstItem.Items.Add(ChannelArray(c).id & ":" & ChannelArray(c).channelname & " " & ChannelArray(c).longname)
                                End If
                            Next

                            lstItem.SelectedIndex = 0
                            lstCategory.Enabled = False
                            lstSubCategory.Enabled = False
                            lstItem.Enabled = True

                        Case 3
                            ' Same channel start as the Enter branch, including the logo load with
                            ' a blank fallback and disposal of the previous logo.
                            itemParts = Split(lstItem.SelectedItem, ":")
                            InternettvPlayer.URL = ChannelArray(CShort(itemParts(0))).medialink
                            Try
                                logo = New Bitmap(ChannelArray(CShort(itemParts(0))).channelname & ".BMP")
                            Catch ex As Exception
                                logo = Nothing
                            End Try
                            If imgLogo.Image IsNot Nothing Then imgLogo.Image.Dispose()
                            imgLogo.Image = logo
                            lblChannelName.Text = ChannelArray(CShort(itemParts(0))).channelname
                            lblLongname.Text = ChannelArray(CShort(itemParts(0))).longname
                            lblURL.Text = ChannelArray(CShort(itemParts(0))).url
                            lblDescription.Text = ChannelArray(CShort(itemParts(0))).description
                            pnlGuide.Visible = False
                    End Select

                ' Left only switches the Enabled flags back one level; the lists keep their items,
                ' and at level 1 nothing changes.
                Case Keys.Left
                    pnlGuide.Visible = True
                    Select Case menustate
                        Case 1

                        Case 2
                            lstCategory.Enabled = True
                            lstSubCategory.Enabled = False
                            lstItem.Enabled = False


                        Case 3

                            lstItem.Enabled = False
                            lstSubCategory.Enabled = True
                            lstCategory.Enabled = False

                    End Select

                ' Up and Down move the selection of the active list by one and stop at the ends,
                ' e.g. Up at index 0 or Down at the last index leaves the selection as it is.
                Case Keys.Up
                    pnlGuide.Visible = True
                    Select Case menustate
                        Case 1
                            ' The SelectedItem test requires a current selection before the index
                            ' is changed.
                            If lstCategory.SelectedItem <> Nothing And lstCategory.SelectedIndex > 0 Then
                                lstCategory.SelectedIndex = lstCategory.SelectedIndex - 1
                            End If

                        Case 2
                            If lstSubCategory.SelectedItem <> Nothing And lstSubCategory.SelectedIndex > 0 Then
                                lstSubCategory.SelectedIndex = lstSubCategory.SelectedIndex - 1
                            End If


                        Case 3
                            If lstItem.SelectedItem <> Nothing And lstItem.SelectedIndex > 0 Then
                                lstItem.SelectedIndex = lstItem.SelectedIndex - 1
                            End If

                    End Select

                Case Keys.Down
                    pnlGuide.Visible = True
                    Select Case menustate
                        Case 1
                            If lstCategory.SelectedItem <> Nothing And lstCategory.SelectedIndex < lstCategory.Items.Count - 1 Then
                                lstCategory.SelectedIndex = lstCategory.SelectedIndex + 1
                            End If

                        Case 2
                            If lstSubCategory.SelectedItem <> Nothing And lstSubCategory.SelectedIndex < lstSubCategory.Items.Count - 1 Then
                                lstSubCategory.SelectedIndex = lstSubCategory.SelectedIndex + 1
                            End If


                        Case 3
                            If lstItem.SelectedItem <> Nothing And lstItem.SelectedIndex < lstItem.Items.Count - 1 Then
                                lstItem.SelectedIndex = lstItem.SelectedIndex + 1
                            End If

                    End Select
            End Select

            ' Focus goes back to txtkey after every handled key so no list box keeps focus.
            txtkey.Focus()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Each list box hands focus straight back to txtkey, so a mouse click on a list cannot leave
    ''' that list focused and arrow keys still go through ProcessCmdKey's own level logic.
    ''' </summary>
    Private Sub lstCategory_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCategory.GotFocus
        txtkey.Focus()
    End Sub
    Private Sub lstSubCategory_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSubCategory.GotFocus
        txtkey.Focus()
    End Sub

    Private Sub lstItem_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItem.GotFocus
        txtkey.Focus()
    End Sub

    Private Sub pnlGuide_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlGuide.Paint

    End Sub

    Private Sub lblDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDescription.Click

    End Sub

    Private Sub internettv_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        ' Keeps the player filling the form with the same margins used at load.
        InternettvPlayer.Width = Me.Width - 10
        InternettvPlayer.Height = Me.Height - 30
    End Sub

    Private Sub InternettvPlayer_Enter(sender As System.Object, e As System.EventArgs) Handles InternettvPlayer.Enter

    End Sub
End Class
