''' <summary>The Markers and Shadows menus, the menu bar, About and the menus' look.</summary>
Public Class MenuTests

    <Fact>
    Public Sub MarkerItemsSetTheNewIconAndShadowedItemsItsShadowAndPicture()
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Dim gc = Ui.Shown(form)
                            ' Each marker item shows its icon number as its shortcut text.
                            Assert.Equal("16", form.RedStarToolStripMenuItem.ShortcutKeyDisplayString)
                            form.GolfToolStripMenuItem.PerformClick()
                            ' A plain item sets the icon and leaves the shadow at 0. The label
                            ' pads the icon number to three characters.
                            Assert.Equal({10, 0}, {gc.useIcon, gc.newShadow})
                            Assert.Equal("(Icon:  10) | Latitude/Longitude: ", gc.StatusLabelLatLng.Text)
                            Assert.Equal(32, gc.StatusLabelLatLng.Image.Width)
                            form.ShaGolfToolStripMenuItem1.PerformClick()
                            ' The shadowed item sets the shadow to the same number. The label then
                            ' shows the icon as negative, and its picture is 48 wide instead of
                            ' 32.
                            Assert.Equal({10, 10}, {gc.useIcon, gc.newShadow})
                            Assert.Equal("(Icon: -10) | Latitude/Longitude: ", gc.StatusLabelLatLng.Text)
                            Assert.Equal(48, gc.StatusLabelLatLng.Image.Width)
                        End Sub)
    End Sub

    <Fact>
    Public Sub MenuButtonAndHideShowAndHideTheMenuBarAndNormalHidesIt()
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Dim gc = Ui.Shown(form)
                            ' The menu bar starts hidden. The status bar's Menu button shows it,
                            ' and Hide hides it again.
                            Assert.False(form.MenuStrip1.Visible)
                            Ui.Click(gc, "Menu")
                            Assert.True(form.MenuStrip1.Visible)
                            form.HideToolStripMenuItem.PerformClick()
                            Assert.False(form.MenuStrip1.Visible)
                            ' Without a window manager here the window can't be maximized: a resize in the
                            ' Normal state takes the same branch.
                            Ui.Click(gc, "Menu")
                            form.Width += 20
                            ' A resize while the bar is shown hides it, and the status button's
                            ' tooltip then offers to show it again.
                            Assert.False(form.MenuStrip1.Visible)
                            Assert.Equal("Show Menu bar", gc.StatusButtonHelp.ToolTipText)
                        End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionsAndTheMapsApiVersionFromMapIdle()
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Dim gc = Ui.Shown(form)
                            ' Map_Idle is called directly, as the page would call it, so that
                            ' About has a Maps API version to show.
                            gc.Map_Idle("3.55.2")
                            form.AboutToolStripMenuItem.PerformClick()
                            ' This is the My.Forms default instance that the About item opens.
                            Dim about = GoogleMaps.My.MyProject.Forms.AboutBox1
                            Assert.True(about.Visible)
                            Assert.Equal("Version 1.0.0.0", about.LabelVersion.Text)
                            Assert.Equal("Google Maps API version 3.55.2", about.LabelApiVersion.Text)
                            about.OKButton.PerformClick()
                            Assert.False(about.Visible)
                        End Sub)
    End Sub

    <Fact>
    Public Sub TheMenuBarIsPaintedWhiteToBlueWithItsShadeLine()
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Ui.Shown(form)
                            Dim menu = form.MenuStrip1
                            menu.Visible = True
                            Dim picture As New Bitmap(menu.Width, menu.Height)
                            menu.DrawToBitmap(picture, New Rectangle(0, 0, menu.Width, menu.Height))
                            ' The top row near the right edge must be almost white.
                            Assert.InRange(picture.GetPixel(menu.Width - 2, 0).R, 250, 255)
                            ' Near the bottom, the gradient must have reached the blue range. 173
                            ' is the red value of LightBlue, the lower gradient colour.
                            Assert.InRange(picture.GetPixel(menu.Width - 2, menu.Height - 3).R, 173, 200)
                            ' The row just above the bottom edge must be exactly the shade-line
                            ' colour.
                            Assert.Equal(GoogleMaps.clsColors.clrVerBG_Shadow.ToArgb(), picture.GetPixel(menu.Width - 2, menu.Height - 2).ToArgb())
                        End Sub)
    End Sub
End Class

''' <summary>
''' Checks that Contents opens MapsHelp.chm from the program's folder in the help viewer.
''' </summary>
Public Class HelpTests

    <Fact>
    Public Sub ContentsOpensMapsHelpBesideTheProgramInTheHelpViewer()
        Dim help As String = IO.Path.Combine(Ui.Folder, "MapsHelp.chm")
        ' The file is back-dated so that any new write time proves the viewer was given this file.
        IO.File.SetLastWriteTime(help, New Date(2000, 1, 1))
        ' The viewer that Mono's Help starts: here one that only touches the file it is given.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "touch")
        Ui.Run(Nothing, Sub()
                            Dim form = Ui.NewForm1()
                            Ui.Shown(form)
                            form.ContentsToolStripMenuItem.PerformClick()
                        End Sub)
        Dim until As Date = Now.AddSeconds(10)
        ' The viewer runs as its own process and may finish after Run returns, so the test polls
        ' for up to ten seconds.
        Do While IO.File.GetLastWriteTime(help).Year = 2000 AndAlso Now < until
            Threading.Thread.Sleep(50)
        Loop
        Assert.NotEqual(2000, IO.File.GetLastWriteTime(help).Year)
    End Sub
End Class
